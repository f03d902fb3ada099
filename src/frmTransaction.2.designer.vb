Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
      
        '
        'tlpItemDiscPer
        '
        Me.tlpItemDiscPer.Location = New System.Drawing.Point(688, 0)
        Me.tlpItemDiscPer.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpItemDiscPer.Name = "tlpItemDiscPer"
        Me.tlpItemDiscPer.RowCount = 2
        Me.tlpItemDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscPer.Size = New System.Drawing.Size(86, 50)
        Me.tlpItemDiscPer.TabIndex = 80
        '
        'lblItemDiscPer
        '
        Me.lblItemDiscPer.AutoSize = True
        Me.lblItemDiscPer.DisableRightButtonSwap = False
        Me.lblItemDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemDiscPer.Location = New System.Drawing.Point(3, 0)
        Me.lblItemDiscPer.Name = "lblItemDiscPer"
        Me.lblItemDiscPer.SecondaryText = Nothing
        Me.lblItemDiscPer.Size = New System.Drawing.Size(80, 20)
        Me.lblItemDiscPer.TabIndex = 81
        Me.lblItemDiscPer.Text = "Discount %"
        Me.lblItemDiscPer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtItemDiscPer
        '
        Me.txtItemDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericData
        Me.txtItemDiscPer.DecimalPlaces = 3
        Me.txtItemDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscPer.InlineText = "Discount %"
        Me.txtItemDiscPer.IsNegativeAllowed = False
        Me.txtItemDiscPer.Location = New System.Drawing.Point(3, 22)
        Me.txtItemDiscPer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtItemDiscPer.MaxLength = 15
        Me.txtItemDiscPer.MaxLines = 0.0R
        Me.txtItemDiscPer.MaxValue = 100.0R
        Me.txtItemDiscPer.MinValue = 0.0R
        Me.txtItemDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscPer.Name = "txtItemDiscPer"
        Me.txtItemDiscPer.ShowSearchButton = False
        Me.txtItemDiscPer.Size = New System.Drawing.Size(80, cCCessPer)
        Me.txtItemDiscPer.SuppressNavigation = False
        Me.txtItemDiscPer.TabIndex = 82
        Me.txtItemDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtItemDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'tlpItemDiscAmt
        '
        Me.tlpItemDiscAmt.ColumnCount = 1
        Me.tlpItemDiscAmt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemDiscAmt.Controls.Add(Me.lblItemDiscAmount, 0, 0)
        Me.tlpItemDiscAmt.Controls.Add(Me.txtItemDiscAmount, 0, 1)
        Me.tlpItemDiscAmt.Location = New System.Drawing.Point(774, 0)
        Me.tlpItemDiscAmt.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpItemDiscAmt.Name = "tlpItemDiscAmt"
        Me.tlpItemDiscAmt.RowCount = 2
        Me.tlpItemDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscAmt.Size = New System.Drawing.Size(68, 50)
        Me.tlpItemDiscAmt.TabIndex = 83
        '
        'lblItemDiscAmount
        '
        Me.lblItemDiscAmount.AutoSize = True
        Me.lblItemDiscAmount.DisableRightButtonSwap = False
        Me.lblItemDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemDiscAmount.Location = New System.Drawing.Point(3, 0)
        Me.lblItemDiscAmount.Name = "lblItemDiscAmount"
        Me.lblItemDiscAmount.SecondaryText = Nothing
        Me.lblItemDiscAmount.Size = New System.Drawing.Size(62, 20)
        Me.lblItemDiscAmount.TabIndex = 84
        Me.lblItemDiscAmount.Text = "Discount Amount"
        '
        'txtItemDiscAmount
        '
        Me.txtItemDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericData
        Me.txtItemDiscAmount.DecimalPlaces = 4
        Me.txtItemDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscAmount.InlineText = "Item Discount Amount"
        Me.txtItemDiscAmount.IsNegativeAllowed = False
        Me.txtItemDiscAmount.Location = New System.Drawing.Point(3, 22)
        Me.txtItemDiscAmount.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtItemDiscAmount.MaxLength = 15
        Me.txtItemDiscAmount.MaxLines = 0.0R
        Me.txtItemDiscAmount.MaxValue = 0.0R
        Me.txtItemDiscAmount.MinValue = 0.0R
        Me.txtItemDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscAmount.Name = "txtItemDiscAmount"
        Me.txtItemDiscAmount.ShowSearchButton = False
        Me.txtItemDiscAmount.Size = New System.Drawing.Size(62, cCCessPer)
        Me.txtItemDiscAmount.SuppressNavigation = False
        Me.txtItemDiscAmount.TabIndex = 85
        Me.txtItemDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'tlpNetAmt
        '
        Me.tlpNetAmt.ColumnCount = 1
        Me.tlpNetAmt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNetAmt.Controls.Add(Me.LabelDCS8, 0, 0)
        Me.tlpNetAmt.Controls.Add(Me.txtNetAmount, 0, 1)
        Me.tlpNetAmt.Location = New System.Drawing.Point(842, 0)
        Me.tlpNetAmt.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpNetAmt.Name = "tlpNetAmt"
        Me.tlpNetAmt.RowCount = 2
        Me.tlpNetAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNetAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpNetAmt.Size = New System.Drawing.Size(98, 50)
        Me.tlpNetAmt.TabIndex = 86
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(92, 20)
        Me.LabelDCS8.TabIndex = 87
        Me.LabelDCS8.Text = "Net Amount"
        Me.LabelDCS8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNetAmount
        '
        Me.txtNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmount.DisableRightButtonSwap = False
        Me.txtNetAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNetAmount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtNetAmount.Location = New System.Drawing.Point(3, cCGST)
        Me.txtNetAmount.Margin = New System.Windows.Forms.Padding(3)
        Me.txtNetAmount.Name = "txtNetAmount"
        Me.txtNetAmount.SecondaryText = Nothing
        Me.txtNetAmount.Size = New System.Drawing.Size(92, cNetAmount)
        Me.txtNetAmount.TabIndex = 88
        Me.txtNetAmount.Text = "NetAmount"
        '
        'flpItem2
        '
        Me.flpItem2.BackColor = System.Drawing.Color.Transparent
        Me.flpItem2.Controls.Add(Me.tlpItemName)
        Me.flpItem2.Location = New System.Drawing.Point(3, 53)
        Me.flpItem2.Name = "flpItem2"
        Me.flpItem2.Size = New System.Drawing.Size(575, cStockMRP)
        Me.flpItem2.TabIndex = 16
        Me.flpItem2.Visible = False
        '
        'tlpItemName
        '
        Me.tlpItemName.ColumnCount = 1
        Me.tlpItemName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemName.Controls.Add(Me.txtItemName, 0, 0)
        Me.tlpItemName.Location = New System.Drawing.Point(0, 0)
        Me.tlpItemName.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpItemName.Name = "tlpItemName"
        Me.tlpItemName.RowCount = 1
        Me.tlpItemName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpItemName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpItemName.Size = New System.Drawing.Size(545, cCCompCessQty)
        Me.tlpItemName.TabIndex = 89
        '
        'txtItemName
        '
        Me.txtItemName.AutoSize = True
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.DisableRightButtonSwap = False
        Me.txtItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemName.Location = New System.Drawing.Point(3, 3)
        Me.txtItemName.Margin = New System.Windows.Forms.Padding(3)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.SecondaryText = Nothing
        Me.txtItemName.Size = New System.Drawing.Size(539, cItemID)
        Me.txtItemName.TabIndex = 90
        Me.txtItemName.Text = "000"
        '
        'tlpTaxPer
        '
        Me.tlpTaxPer.ColumnCount = 1
        Me.tlpTaxPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxPer.Controls.Add(Me.LabelDCS28, 0, 0)
        Me.tlpTaxPer.Controls.Add(Me.txtTaxPer, 0, 1)
        Me.tlpTaxPer.Location = New System.Drawing.Point(581, 50)
        Me.tlpTaxPer.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTaxPer.Name = "tlpTaxPer"
        Me.tlpTaxPer.RowCount = 2
        Me.tlpTaxPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxPer.Size = New System.Drawing.Size(68, 50)
        Me.tlpTaxPer.TabIndex = 91
        '
        'LabelDCS28
        '
        Me.LabelDCS28.AutoSize = True
        Me.LabelDCS28.DisableRightButtonSwap = False
        Me.LabelDCS28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS28.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS28.Name = "LabelDCS28"
        Me.LabelDCS28.SecondaryText = Nothing
        Me.LabelDCS28.Size = New System.Drawing.Size(62, 20)
        Me.LabelDCS28.TabIndex = 92
        Me.LabelDCS28.Text = "Tax %"
        Me.LabelDCS28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtTaxPer
        '
        Me.txtTaxPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericData
        Me.txtTaxPer.DecimalPlaces = 2
        Me.txtTaxPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxPer.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxPer.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxPer.InlineText = "Tax Per"
        Me.txtTaxPer.IsNegativeAllowed = False
        Me.txtTaxPer.Location = New System.Drawing.Point(3, 22)
        Me.txtTaxPer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTaxPer.MaxLines = 0.0R
        Me.txtTaxPer.MaxValue = 0.0R
        Me.txtTaxPer.MinValue = 0.0R
        Me.txtTaxPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxPer.Name = "txtTaxPer"
        Me.txtTaxPer.ShowSearchButton = False
        Me.txtTaxPer.Size = New System.Drawing.Size(62, cCCessPer)
        Me.txtTaxPer.SuppressNavigation = False
        Me.txtTaxPer.TabIndex = 93
        Me.txtTaxPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'tlpSerialNo
        '
        Me.tlpSerialNo.ColumnCount = 1
        Me.tlpSerialNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSerialNo.Controls.Add(Me.lblSerialNo, 0, 0)
        Me.tlpSerialNo.Controls.Add(Me.txtSerialNo, 0, 1)
        Me.tlpSerialNo.Location = New System.Drawing.Point(649, 50)
        Me.tlpSerialNo.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpSerialNo.Name = "tlpSerialNo"
        Me.tlpSerialNo.RowCount = 2
        Me.tlpSerialNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSerialNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSerialNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSerialNo.Size = New System.Drawing.Size(68, 50)
        Me.tlpSerialNo.TabIndex = 94
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.DisableRightButtonSwap = False
        Me.lblSerialNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSerialNo.Location = New System.Drawing.Point(3, 0)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.SecondaryText = Nothing
        Me.lblSerialNo.Size = New System.Drawing.Size(62, 20)
        Me.lblSerialNo.TabIndex = 95
        Me.lblSerialNo.Text = "SerialNo"
        Me.lblSerialNo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.VarcharData
        Me.txtSerialNo.DecimalPlaces = 3
        Me.txtSerialNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerialNo.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNo.InlineText = "Serial Number"
        Me.txtSerialNo.IsNegativeAllowed = False
        Me.txtSerialNo.Location = New System.Drawing.Point(3, 22)
        Me.txtSerialNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSerialNo.MaxLines = 0.0R
        Me.txtSerialNo.MaxValue = 0.0R
        Me.txtSerialNo.MinValue = 0.0R
        Me.txtSerialNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.ShowSearchButton = False
        Me.txtSerialNo.Size = New System.Drawing.Size(62, cCCessPer)
        Me.txtSerialNo.SuppressNavigation = False
        Me.txtSerialNo.TabIndex = 96
        Me.txtSerialNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'tlpTaxInclusive
        '
        Me.tlpTaxInclusive.ColumnCount = 1
        Me.tlpTaxInclusive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxInclusive.Controls.Add(Me.cboTaxInclusive, 0, 1)
        Me.tlpTaxInclusive.Location = New System.Drawing.Point(717, 50)
        Me.tlpTaxInclusive.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTaxInclusive.Name = "tlpTaxInclusive"
        Me.tlpTaxInclusive.RowCount = 2
        Me.tlpTaxInclusive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxInclusive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxInclusive.Size = New System.Drawing.Size(68, 50)
        Me.tlpTaxInclusive.TabIndex = 97
        '
        'cboTaxInclusive
        '
        Me.cboTaxInclusive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTaxInclusive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxInclusive.FocusBackColor = System.Drawing.Color.White
        Me.cboTaxInclusive.FocusForeColor = System.Drawing.Color.Black
        Me.cboTaxInclusive.FormattingEnabled = True
        Me.cboTaxInclusive.Items.AddRange(New Object() {"Inclusive", "Exclusive"})
        Me.cboTaxInclusive.Location = New System.Drawing.Point(3, 22)
        Me.cboTaxInclusive.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboTaxInclusive.Name = "cboTaxInclusive"
        Me.cboTaxInclusive.Size = New System.Drawing.Size(62, cNonTaxable)
        Me.cboTaxInclusive.StrictItemSelect = False
        Me.cboTaxInclusive.SuppressNavigation = False
        Me.cboTaxInclusive.TabIndex = 98
        '
        'tlpBtnFill
        '
        Me.tlpBtnFill.ColumnCount = 1
        Me.tlpBtnFill.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBtnFill.Controls.Add(Me.btnFill, 0, 1)
        Me.tlpBtnFill.Location = New System.Drawing.Point(785, 50)
        Me.tlpBtnFill.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpBtnFill.Name = "tlpBtnFill"
        Me.tlpBtnFill.RowCount = 2
        Me.tlpBtnFill.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBtnFill.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBtnFill.Size = New System.Drawing.Size(83, 50)
        Me.tlpBtnFill.TabIndex = 99
        '
        'btnFill
        '
        Me.btnFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFill.FlatAppearance.BorderSize = 0
        Me.btnFill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFill.Image = My.Resources.Resources.addition
        Me.btnFill.Location = New System.Drawing.Point(3, 22)
        Me.btnFill.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(77, cRateinclusive)
        Me.btnFill.TabIndex = 100
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'txtSrate3
        '
        Me.txtSrate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.VarcharData
        Me.txtSrate3.DecimalPlaces = 5
        Me.txtSrate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate3.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate3.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate3.InlineText = "S Rate 1"
        Me.txtSrate3.IsNegativeAllowed = False
        Me.txtSrate3.Location = New System.Drawing.Point(868, 53)
        Me.txtSrate3.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate3.MaxLength = 8
        Me.txtSrate3.MaxLines = 0.0R
        Me.txtSrate3.MaxValue = 900000.0R
        Me.txtSrate3.MinValue = 0.0R
        Me.txtSrate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate3.Name = "txtSrate3"
        Me.txtSrate3.ShowSearchButton = False
        Me.txtSrate3.Size = New System.Drawing.Size(50, cCCessPer)
        Me.txtSrate3.SuppressNavigation = False
        Me.txtSrate3.TabIndex = 101
        Me.txtSrate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        Me.txtSrate3.Visible = False
        '
        'txtSrate2
        '
        Me.txtSrate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.VarcharData
        Me.txtSrate2.DecimalPlaces = 5
        Me.txtSrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate2.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate2.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate2.InlineText = "S Rate 1"
        Me.txtSrate2.IsNegativeAllowed = False
        Me.txtSrate2.Location = New System.Drawing.Point(921, 53)
        Me.txtSrate2.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate2.MaxLength = 8
        Me.txtSrate2.MaxLines = 0.0R
        Me.txtSrate2.MaxValue = 900000.0R
        Me.txtSrate2.MinValue = 0.0R
        Me.txtSrate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate2.Name = "txtSrate2"
        Me.txtSrate2.ShowSearchButton = False
        Me.txtSrate2.Size = New System.Drawing.Size(51, cCCessPer)
        Me.txtSrate2.SuppressNavigation = False
        Me.txtSrate2.TabIndex = 100
        Me.txtSrate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        Me.txtSrate2.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.tlpmaintable.SetColumnSpan(Me.FlowLayoutPanel1, 2)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelVSdate)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanelBSVdate)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpEInvoiceIRN)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpPaymentMode)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpTaxMode)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpPricelist)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpCostCentre)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpAgent)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpParty)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpMobileNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlptaxNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpBillTYpe)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpStaff)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpEffectiveDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpEffectiveDateBS)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpRefNo)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpStateCode)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpEmail)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpDestCostCentre)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpCustomerPoints)
        Me.FlowLayoutPanel1.Controls.Add(Me.tlpPartyname)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1015, 156)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Invoiceno, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtvchnoPrefix, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtVchNo, 1, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(2, 2)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(125, CSrate3)
        Me.TableLayoutPanel4.TabIndex = 3
        Me.TableLayoutPanel4.TabStop = True
        '
        'Invoiceno
        '
        Me.Invoiceno.AutoSize = True
        Me.TableLayoutPanel4.SetColumnSpan(Me.Invoiceno, 2)
        Me.Invoiceno.DisableRightButtonSwap = False
        Me.Invoiceno.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Invoiceno.Location = New System.Drawing.Point(0, 0)
        Me.Invoiceno.Margin = New System.Windows.Forms.Padding(0)
        Me.Invoiceno.Name = "Invoiceno"
        Me.Invoiceno.SecondaryText = Nothing
        Me.Invoiceno.Size = New System.Drawing.Size(143, 20)
        Me.Invoiceno.TabIndex = 4
        Me.Invoiceno.Text = "Invoice Number"
        '
        'txtvchnoPrefix
        '
        Me.txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.VarcharData
        Me.txtvchnoPrefix.DecimalPlaces = 0
        Me.txtvchnoPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtvchnoPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtvchnoPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtvchnoPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtvchnoPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtvchnoPrefix.InlineText = Nothing
        Me.txtvchnoPrefix.IsNegativeAllowed = False
        Me.txtvchnoPrefix.Location = New System.Drawing.Point(0, 20)
        Me.txtvchnoPrefix.Margin = New System.Windows.Forms.Padding(0)
        Me.txtvchnoPrefix.MaxLength = 20
        Me.txtvchnoPrefix.MaxLines = 0.0R
        Me.txtvchnoPrefix.MaxValue = 0.0R
        Me.txtvchnoPrefix.MinValue = 0.0R
        Me.txtvchnoPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvchnoPrefix.Name = "txtvchnoPrefix"
        Me.txtvchnoPrefix.ShowSearchButton = False
        Me.txtvchnoPrefix.Size = New System.Drawing.Size(50, cCCessPer)
        Me.txtvchnoPrefix.SuppressNavigation = False
        Me.txtvchnoPrefix.TabIndex = 5
        Me.txtvchnoPrefix.Text = "1"
        Me.txtvchnoPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'txtVchNo
        '
        Me.txtVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericData
        Me.txtVchNo.DecimalPlaces = 0
        Me.txtVchNo.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNo.InlineText = Nothing
        Me.txtVchNo.IsNegativeAllowed = False
        Me.txtVchNo.Location = New System.Drawing.Point(50, 20)
        Me.txtVchNo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtVchNo.MaxLength = 20
        Me.txtVchNo.MaxLines = 0.0R
        Me.txtVchNo.MaxValue = 0.0R
        Me.txtVchNo.MinValue = 0.0R
        Me.txtVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNo.Name = "txtVchNo"
        Me.txtVchNo.ShowSearchButton = False
        Me.txtVchNo.Size = New System.Drawing.Size(75, cCCessPer)
        Me.txtVchNo.SuppressNavigation = False
        Me.txtVchNo.TabIndex = 6
        Me.txtVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'TableLayoutPanelVSdate
        '
        Me.TableLayoutPanelVSdate.ColumnCount = 1
        Me.TableLayoutPanelVSdate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelVSdate.Controls.Add(Me.LabelDCS29, 0, 0)
        Me.TableLayoutPanelVSdate.Controls.Add(Me.dtpVchDate, 0, 1)
        Me.TableLayoutPanelVSdate.Location = New System.Drawing.Point(129, 0)
        Me.TableLayoutPanelVSdate.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelVSdate.Name = "TableLayoutPanelVSdate"
        Me.TableLayoutPanelVSdate.RowCount = 2
        Me.TableLayoutPanelVSdate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelVSdate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelVSdate.Size = New System.Drawing.Size(100, 50)
        Me.TableLayoutPanelVSdate.TabIndex = 9
        Me.TableLayoutPanelVSdate.Visible = False
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS29.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(94, 20)
        Me.LabelDCS29.TabIndex = 61
        Me.LabelDCS29.Text = "Date"
        '
        'dtpVchDate
        '
        Me.dtpVchDate.CausesValidation = False
        Me.dtpVchDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVchDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchDate.Location = New System.Drawing.Point(0, 20)
        Me.dtpVchDate.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpVchDate.Name = "dtpVchDate"
        Me.dtpVchDate.Size = New System.Drawing.Size(100, cNonTaxable)
        Me.dtpVchDate.TabIndex = 11
        Me.dtpVchDate.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchDate.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'TableLayoutPanelBSVdate
        '
        Me.TableLayoutPanelBSVdate.ColumnCount = 1
        Me.TableLayoutPanelBSVdate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanelBSVdate.Controls.Add(Me.bsDatePicker1, 0, 1)
        Me.TableLayoutPanelBSVdate.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanelBSVdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanelBSVdate.Location = New System.Drawing.Point(231, 2)
        Me.TableLayoutPanelBSVdate.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanelBSVdate.Name = "TableLayoutPanelBSVdate"
        Me.TableLayoutPanelBSVdate.RowCount = 2
        Me.TableLayoutPanelBSVdate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBSVdate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelBSVdate.Size = New System.Drawing.Size(288, CSrate3)
        Me.TableLayoutPanelBSVdate.TabIndex = 7
        Me.TableLayoutPanelBSVdate.TabStop = True
        '
        'bsDatePicker1
        '
        Me.bsDatePicker1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bsDatePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsDatePicker1.Location = New System.Drawing.Point(0, 20)
        Me.bsDatePicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.bsDatePicker1.MaximumSize = New System.Drawing.Size(265, cRateinclusive)
        Me.bsDatePicker1.MinimumSize = New System.Drawing.Size(265, cRateinclusive)
        Me.bsDatePicker1.Name = "bsDatePicker1"
        Me.bsDatePicker1.Size = New System.Drawing.Size(265, cRateinclusive)
        Me.bsDatePicker1.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.DisableRightButtonSwap = False
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.SecondaryText = Nothing
        Me.Label10.Size = New System.Drawing.Size(288, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Date"
        '
        'tlpEInvoiceIRN
        '
        Me.tlpEInvoiceIRN.ColumnCount = 1
        Me.tlpEInvoiceIRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEInvoiceIRN.Controls.Add(Me.txtEInvoiceIRN, 0, 1)
        Me.tlpEInvoiceIRN.Controls.Add(Me.lblEInvoiceIRN, 0, 0)
        Me.tlpEInvoiceIRN.Location = New System.Drawing.Point(521, 0)
        Me.tlpEInvoiceIRN.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpEInvoiceIRN.Name = "tlpEInvoiceIRN"
        Me.tlpEInvoiceIRN.RowCount = 3
        Me.tlpEInvoiceIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEInvoiceIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEInvoiceIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpEInvoiceIRN.Size = New System.Drawing.Size(100, 50)
        Me.tlpEInvoiceIRN.TabIndex = 61
        Me.tlpEInvoiceIRN.Visible = False
        '
        'txtEInvoiceIRN
        '
        Me.txtEInvoiceIRN.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.VarcharData
        Me.txtEInvoiceIRN.DecimalPlaces = 0
        Me.txtEInvoiceIRN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEInvoiceIRN.FocusBackColor = System.Drawing.Color.White
        Me.txtEInvoiceIRN.FocusForeColor = System.Drawing.Color.Black
        Me.txtEInvoiceIRN.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic)
        Me.txtEInvoiceIRN.ForeColor = System.Drawing.Color.Silver
        Me.txtEInvoiceIRN.InlineText = "Enter IRN"
        Me.txtEInvoiceIRN.IsNegativeAllowed = False
        Me.txtEInvoiceIRN.Location = New System.Drawing.Point(3, cCGST)
        Me.txtEInvoiceIRN.MaxLength = 150
        Me.txtEInvoiceIRN.MaxLines = 0.0R
        Me.txtEInvoiceIRN.MaxValue = 0.0R
        Me.txtEInvoiceIRN.MinValue = 0.0R
        Me.txtEInvoiceIRN.MyFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEInvoiceIRN.Name = "txtEInvoiceIRN"
        Me.txtEInvoiceIRN.ShowSearchButton = False
        Me.txtEInvoiceIRN.Size = New System.Drawing.Size(94, cPrate)
        Me.txtEInvoiceIRN.SuppressNavigation = False
        Me.txtEInvoiceIRN.TabIndex = 62
        Me.txtEInvoiceIRN.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.DecimalFormat
        '
        'lblEInvoiceIRN
        '
        Me.lblEInvoiceIRN.AutoSize = True
        Me.lblEInvoiceIRN.DisableRightButtonSwap = False
        Me.lblEInvoiceIRN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblEInvoiceIRN.Location = New System.Drawing.Point(3, 0)
        Me.lblEInvoiceIRN.Name = "lblEInvoiceIRN"
        Me.lblEInvoiceIRN.SecondaryText = Nothing
        Me.lblEInvoiceIRN.Size = New System.Drawing.Size(94, 20)
        Me.lblEInvoiceIRN.TabIndex = 61
        Me.lblEInvoiceIRN.Text = "E-Invoice IRN"
        '
        'tlpPaymentMode
        '
        Me.tlpPaymentMode.ColumnCount = 1
        Me.tlpPaymentMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPaymentMode.Controls.Add(Me.Label14, 0, 0)
        Me.tlpPaymentMode.Controls.Add(Me.cmbMOP, 0, 1)
        Me.tlpPaymentMode.Location = New System.Drawing.Point(623, 2)
        Me.tlpPaymentMode.Margin = New System.Windows.Forms.Padding(2)
        Me.tlpPaymentMode.Name = "tlpPaymentMode"
        Me.tlpPaymentMode.RowCount = 2
        Me.tlpPaymentMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPaymentMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPaymentMode.Size = New System.Drawing.Size(72, CSrate2)
        Me.tlpPaymentMode.TabIndex = 10
        Me.tlpPaymentMode.TabStop = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.DisableRightButtonSwap = False
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.SecondaryText = Nothing
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Payment Mode"
        '
        'cmbMOP
        '
        Me.cmbMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMOP.FocusBackColor = System.Drawing.Color.White
        Me.cmbMOP.FocusForeColor = System.Drawing.Color.Black
        Me.cmbMOP.FormattingEnabled = True
        Me.cmbMOP.Items.AddRange(New Object() {"Cash", "Credit", "Mixed", "Counter"})
        Me.cmbMOP.Location = New System.Drawing.Point(0, 20)
        Me.cmbMOP.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbMOP.Name = "cmbMOP"
        Me.cmbMOP.Size = New System.Drawing.Size(72, cNonTaxable)
        Me.cmbMOP.StrictItemSelect = False
        Me.cmbMOP.SuppressNavigation = False
        Me.cmbMOP.TabIndex = 12
        '
        'tlpTaxMode
        '
        Me.tlpTaxMode.ColumnCount = 1
        Me.tlpTaxMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxMode.Controls.Add(Me.lblTaxmode, 0, 0)
        Me.tlpTaxMode.Controls.Add(Me.cmbTaxMode, 0, 1)
        Me.tlpTaxMode.Location = New System.Drawing.Point(699, 2)
        Me.tlpTaxMode.Margin = New System.Windows.Forms.Padding(2)
        Me.tlpTaxMode.Name = "tlpTaxMode"
        Me.tlpTaxMode.RowCount = 2
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxMode.Size = New System.Drawing.Size(90, CSrate1)
        Me.tlpTaxMode.TabIndex = 13
        Me.tlpTaxMode.TabStop = True
        '
        'lblTaxmode
        '
        Me.lblTaxmode.AutoSize = True
        Me.lblTaxmode.DisableRightButtonSwap = False
        Me.lblTaxmode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxmode.Location = New System.Drawing.Point(0, 0)
        Me.lblTaxmode.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTaxmode.Name = "lblTaxmode"
        Me.lblTaxmode.SecondaryText = Nothing
        Me.lblTaxmode.Size = New System.Drawing.Size(90, 20)
        Me.lblTaxmode.TabIndex = 14
        Me.lblTaxmode.Text = "TaxMode"
        '
        'cmbTaxMode
        '
        Me.cmbTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTaxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.cmbTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbTaxMode.FormattingEnabled = True
        Me.cmbTaxMode.Items.AddRange(New Object() {"<None>", "GST", "VAT"})
        Me.cmbTaxMode.Location = New System.Drawing.Point(0, 20)
        Me.cmbTaxMode.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbTaxMode.Name = "cmbTaxMode"
        Me.cmbTaxMode.Size = New System.Drawing.Size(90, cNonTaxable)
        Me.cmbTaxMode.StrictItemSelect = False
        Me.cmbTaxMode.SuppressNavigation = False
        Me.cmbTaxMode.TabIndex = 15
        '
        'tlpPricelist
        '
        Me.tlpPricelist.ColumnCount = 1
        Me.tlpPricelist.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPricelist.Controls.Add(Me.lblPriceList, 0, 0)
        Me.tlpPricelist.Controls.Add(Me.cmbPriceList, 0, 1)
        Me.tlpPricelist.Location = New System.Drawing.Point(793, 2)
        Me.tlpPricelist.Margin = New System.Windows.Forms.Padding(2)
        Me.tlpPricelist.Name = "tlpPricelist"
        Me.tlpPricelist.RowCount = 2
        Me.tlpPricelist.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPricelist.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPricelist.Size = New System.Drawing.Size(75, CSrate1)
        Me.tlpPricelist.TabIndex = 16
        Me.tlpPricelist.TabStop = True
        '
        'lblPriceList
        '
        Me.lblPriceList.AutoSize = True
        Me.lblPriceList.DisableRightButtonSwap = False
        Me.lblPriceList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPriceList.Location = New System.Drawing.Point(0, 0)
        Me.lblPriceList.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.SecondaryText = Nothing
        Me.lblPriceList.Size = New System.Drawing.Size(75, 20)
        Me.lblPriceList.TabIndex = 17
        Me.lblPriceList.Text = "Price List"
        '
        'cmbPriceList
        '
        Me.cmbPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriceList.FocusBackColor = System.Drawing.Color.White
        Me.cmbPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPriceList.FormattingEnabled = True
        Me.cmbPriceList.Location = New System.Drawing.Point(0, 20)
        Me.cmbPriceList.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPriceList.Name = "cmbPriceList"
        Me.cmbPriceList.Size = New System.Drawing.Size(75, cNonTaxable)
        Me.cmbPriceList.StrictItemSelect = False
        Me.cmbPriceList.SuppressNavigation = False
        Me.cmbPriceList.TabIndex = 18
        '
        'tlpCostCentre
        '
        Me.tlpCostCentre.ColumnCount = 1
        Me.tlpCostCentre.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCostCentre.Controls.Add(Me.lblCostcentre, 0, 0)
        Me.tlpCostCentre.Controls.Add(Me.cmbCostCentre, 0, 1)
        Me.tlpCostCentre.Location = New System.Drawing.Point(872, 2)
        Me.tlpCostCentre.Margin = New System.Windows.Forms.Padding(2)
        Me.tlpCostCentre.Name = "tlpCostCentre"
        Me.tlpCostCentre.RowCount = 2
        Me.tlpCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCostCentre.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCostCentre.Size = New System.Drawing.Size(91, CSrate1)
        Me.tlpCostCentre.TabIndex = 19
        Me.tlpCostCentre.TabStop = True
        '
        'lblCostcentre
        '
        Me.lblCostcentre.AutoSize = True
        Me.lblCostcentre.DisableRightButtonSwap = False
        Me.lblCostcentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostcentre.Location = New System.Drawing.Point(0, 0)
        Me.lblCostcentre.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCostcentre.Name = "lblCostcentre"
        Me.lblCostcentre.SecondaryText = Nothing
        Me.lblCostcentre.Size = New System.Drawing.Size(91, 20)
        Me.lblCostcentre.TabIndex = 20
        Me.lblCostcentre.Text = "Cost Centre"
        '
        'cmbCostCentre
        '
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(0, 20)
        Me.cmbCostCentre.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(91, cNonTaxable)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 20
        '
        'tlpAgent
        '
        Me.tlpAgent.ColumnCount = 1
        Me.tlpAgent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAgent.Controls.Add(Me.lblagent, 0, 0)
        Me.tlpAgent.Controls.Add(Me.cmbagent, 0, 1)
        Me.tlpAgent.Location = New System.Drawing.Point(2, 55)
        Me.tlpAgent.Margin = New System.Windows.Forms.Padding(2)
        Me.tlpAgent.Name = "tlpAgent"
        Me.tlpAgent.RowCount = 2
        Me.tlpAgent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAgent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAgent.Size = New System.Drawing.Size(78, CSrate1)
        Me.tlpAgent.TabIndex = 22
        '
        'lblagent
        '
        Me.lblagent.AutoSize = True
        Me.lblagent.DisableRightButtonSwap = False
        Me.lblagent.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblagent.Location = New System.Drawing.Point(0, 0)
        Me.lblagent.Margin = New System.Windows.Forms.Padding(0)
        Me.lblagent.Name = "lblagent"
        Me.lblagent.SecondaryText = Nothing
        Me.lblagent.Size = New System.Drawing.Size(78, 20)
        Me.lblagent.TabIndex = cCGST
        Me.lblagent.Text = "Agent"
        '
        'cmbagent
        '
        Me.cmbagent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbagent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbagent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbagent.FocusBackColor = System.Drawing.Color.White
        Me.cmbagent.FocusForeColor = System.Drawing.Color.Black
        Me.cmbagent.FormattingEnabled = True
        Me.cmbagent.ItemHeight = 21
        Me.cmbagent.Location = New System.Drawing.Point(0, 20)
        Me.cmbagent.Margin = New System.Windows.Forms.Padding(0)
    End Sub
End Class
