Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInwardtransaction))
        Me.txtSrate1Per.MaxLength = 8
        Me.txtSrate1Per.MaxLines = 0.0R
        Me.txtSrate1Per.MaxValue = 900000.0R
        Me.txtSrate1Per.MinValue = 0.0R
        Me.txtSrate1Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate1Per.Name = "txtSrate1Per"
        Me.txtSrate1Per.ShowSearchButton = False
        Me.txtSrate1Per.Size = New System.Drawing.Size(cSGST, ctaxPer)
        Me.txtSrate1Per.SuppressNavigation = False
        Me.txtSrate1Per.TabIndex = 9
        Me.txtSrate1Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpSrate2
        '
        Me.tlpSrate2.ColumnCount = 2
        Me.tlpSrate2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpSrate2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate2.Controls.Add(Me.txtSrate2, 1, 1)
        Me.tlpSrate2.Controls.Add(Me.lblSRate2, 0, 0)
        Me.tlpSrate2.Controls.Add(Me.txtSrate2Per, 0, 1)
        Me.tlpSrate2.Location = New System.Drawing.Point(357, 53)
        Me.tlpSrate2.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate2.Name = "tlpSrate2"
        Me.tlpSrate2.RowCount = 2
        Me.tlpSrate2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate2.Size = New System.Drawing.Size(87, cStrOfferDetails)
        Me.tlpSrate2.TabIndex = 12
        '
        'txtSrate2
        '
        Me.txtSrate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate2.DecimalPlaces = 5
        Me.txtSrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate2.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate2.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate2.InlineText = "S Rate 1"
        Me.txtSrate2.IsNegativeAllowed = False
        Me.txtSrate2.Location = New System.Drawing.Point(cSGST, cSRate3)
        Me.txtSrate2.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate2.MaxLength = 8
        Me.txtSrate2.MaxLines = 0.0R
        Me.txtSrate2.MaxValue = 900000.0R
        Me.txtSrate2.MinValue = 0.0R
        Me.txtSrate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate2.Name = "txtSrate2"
        Me.txtSrate2.ShowSearchButton = False
        Me.txtSrate2.Size = New System.Drawing.Size(cBatchMode, ctaxPer)
        Me.txtSrate2.SuppressNavigation = False
        Me.txtSrate2.TabIndex = 12
        Me.txtSrate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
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
        Me.lblSRate2.Size = New System.Drawing.Size(81, 20)
        Me.lblSRate2.TabIndex = 2
        Me.lblSRate2.Text = "SRate2"
        Me.lblSRate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate2Per
        '
        Me.txtSrate2Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate2Per.DecimalPlaces = 5
        Me.txtSrate2Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate2Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate2Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate2Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate2Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate2Per.InlineText = "%"
        Me.txtSrate2Per.IsNegativeAllowed = False
        Me.txtSrate2Per.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSrate2Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate2Per.MaxLength = 8
        Me.txtSrate2Per.MaxLines = 0.0R
        Me.txtSrate2Per.MaxValue = 900000.0R
        Me.txtSrate2Per.MinValue = 0.0R
        Me.txtSrate2Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate2Per.Name = "txtSrate2Per"
        Me.txtSrate2Per.ShowSearchButton = False
        Me.txtSrate2Per.Size = New System.Drawing.Size(ctaxPer, ctaxPer)
        Me.txtSrate2Per.SuppressNavigation = False
        Me.txtSrate2Per.TabIndex = 11
        Me.txtSrate2Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpSrate3
        '
        Me.tlpSrate3.ColumnCount = 2
        Me.tlpSrate3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpSrate3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate3.Controls.Add(Me.txtSrate3, 1, 1)
        Me.tlpSrate3.Controls.Add(Me.lblSRate3, 0, 0)
        Me.tlpSrate3.Controls.Add(Me.txtSrate3Per, 0, 1)
        Me.tlpSrate3.Location = New System.Drawing.Point(446, 53)
        Me.tlpSrate3.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate3.Name = "tlpSrate3"
        Me.tlpSrate3.RowCount = 2
        Me.tlpSrate3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate3.Size = New System.Drawing.Size(87, cStrOfferDetails)
        Me.tlpSrate3.TabIndex = 13
        '
        'txtSrate3
        '
        Me.txtSrate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate3.DecimalPlaces = 5
        Me.txtSrate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate3.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate3.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate3.InlineText = "S Rate 1"
        Me.txtSrate3.IsNegativeAllowed = False
        Me.txtSrate3.Location = New System.Drawing.Point(cCGST, cSRate3)
        Me.txtSrate3.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate3.MaxLength = 8
        Me.txtSrate3.MaxLines = 0.0R
        Me.txtSrate3.MaxValue = 900000.0R
        Me.txtSrate3.MinValue = 0.0R
        Me.txtSrate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate3.Name = "txtSrate3"
        Me.txtSrate3.ShowSearchButton = False
        Me.txtSrate3.Size = New System.Drawing.Size(cStrOfferDetails, ctaxPer)
        Me.txtSrate3.SuppressNavigation = False
        Me.txtSrate3.TabIndex = 14
        Me.txtSrate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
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
        Me.lblSRate3.Size = New System.Drawing.Size(81, 20)
        Me.lblSRate3.TabIndex = 4
        Me.lblSRate3.Text = "SRate3"
        Me.lblSRate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate3Per
        '
        Me.txtSrate3Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate3Per.DecimalPlaces = 5
        Me.txtSrate3Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate3Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate3Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate3Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate3Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate3Per.InlineText = "%"
        Me.txtSrate3Per.IsNegativeAllowed = False
        Me.txtSrate3Per.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSrate3Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate3Per.MaxLength = 8
        Me.txtSrate3Per.MaxLines = 0.0R
        Me.txtSrate3Per.MaxValue = 900000.0R
        Me.txtSrate3Per.MinValue = 0.0R
        Me.txtSrate3Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate3Per.Name = "txtSrate3Per"
        Me.txtSrate3Per.ShowSearchButton = False
        Me.txtSrate3Per.Size = New System.Drawing.Size(ctax, ctaxPer)
        Me.txtSrate3Per.SuppressNavigation = False
        Me.txtSrate3Per.TabIndex = 13
        Me.txtSrate3Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpSrate4
        '
        Me.tlpSrate4.ColumnCount = 2
        Me.tlpSrate4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate4.Controls.Add(Me.txtSrate4, 1, 1)
        Me.tlpSrate4.Controls.Add(Me.lblSRate4, 0, 0)
        Me.tlpSrate4.Controls.Add(Me.txtSrate4Per, 0, 1)
        Me.tlpSrate4.Location = New System.Drawing.Point(535, 53)
        Me.tlpSrate4.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate4.Name = "tlpSrate4"
        Me.tlpSrate4.RowCount = 2
        Me.tlpSrate4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate4.Size = New System.Drawing.Size(87, cStrOfferDetails)
        Me.tlpSrate4.TabIndex = 14
        '
        'txtSrate4
        '
        Me.txtSrate4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate4.DecimalPlaces = 5
        Me.txtSrate4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate4.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate4.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate4.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate4.InlineText = "S Rate 1"
        Me.txtSrate4.IsNegativeAllowed = False
        Me.txtSrate4.Location = New System.Drawing.Point(20, cSRate3)
        Me.txtSrate4.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate4.MaxLength = 8
        Me.txtSrate4.MaxLines = 0.0R
        Me.txtSrate4.MaxValue = 900000.0R
        Me.txtSrate4.MinValue = 0.0R
        Me.txtSrate4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate4.Name = "txtSrate4"
        Me.txtSrate4.ShowSearchButton = False
        Me.txtSrate4.Size = New System.Drawing.Size(64, ctaxPer)
        Me.txtSrate4.SuppressNavigation = False
        Me.txtSrate4.TabIndex = 16
        Me.txtSrate4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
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
        Me.lblSRate4.Size = New System.Drawing.Size(81, 20)
        Me.lblSRate4.TabIndex = 6
        Me.lblSRate4.Text = "SRate4"
        Me.lblSRate4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate4Per
        '
        Me.txtSrate4Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate4Per.DecimalPlaces = 5
        Me.txtSrate4Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate4Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate4Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate4Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate4Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate4Per.InlineText = "%"
        Me.txtSrate4Per.IsNegativeAllowed = False
        Me.txtSrate4Per.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSrate4Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate4Per.MaxLength = 8
        Me.txtSrate4Per.MaxLines = 0.0R
        Me.txtSrate4Per.MaxValue = 900000.0R
        Me.txtSrate4Per.MinValue = 0.0R
        Me.txtSrate4Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate4Per.Name = "txtSrate4Per"
        Me.txtSrate4Per.ShowSearchButton = False
        Me.txtSrate4Per.Size = New System.Drawing.Size(17, ctaxPer)
        Me.txtSrate4Per.SuppressNavigation = False
        Me.txtSrate4Per.TabIndex = 15
        Me.txtSrate4Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpSrate5
        '
        Me.tlpSrate5.ColumnCount = 2
        Me.tlpSrate5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate5.Controls.Add(Me.txtSrate5, 1, 1)
        Me.tlpSrate5.Controls.Add(Me.lblSRate5, 0, 0)
        Me.tlpSrate5.Controls.Add(Me.txtSrate5Per, 0, 1)
        Me.tlpSrate5.Location = New System.Drawing.Point(624, 53)
        Me.tlpSrate5.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate5.Name = "tlpSrate5"
        Me.tlpSrate5.RowCount = 2
        Me.tlpSrate5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate5.Size = New System.Drawing.Size(87, cStrOfferDetails)
        Me.tlpSrate5.TabIndex = 15
        '
        'txtSrate5
        '
        Me.txtSrate5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate5.DecimalPlaces = 5
        Me.txtSrate5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate5.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate5.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate5.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate5.InlineText = "S Rate 1"
        Me.txtSrate5.IsNegativeAllowed = False
        Me.txtSrate5.Location = New System.Drawing.Point(20, cSRate3)
        Me.txtSrate5.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate5.MaxLength = 8
        Me.txtSrate5.MaxLines = 0.0R
        Me.txtSrate5.MaxValue = 900000.0R
        Me.txtSrate5.MinValue = 0.0R
        Me.txtSrate5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate5.Name = "txtSrate5"
        Me.txtSrate5.ShowSearchButton = False
        Me.txtSrate5.Size = New System.Drawing.Size(64, ctaxPer)
        Me.txtSrate5.SuppressNavigation = False
        Me.txtSrate5.TabIndex = 18
        Me.txtSrate5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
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
        Me.lblSRate5.Size = New System.Drawing.Size(81, 20)
        Me.lblSRate5.TabIndex = 8
        Me.lblSRate5.Text = "SRate5"
        Me.lblSRate5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate5Per
        '
        Me.txtSrate5Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtSrate5Per.DecimalPlaces = 5
        Me.txtSrate5Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate5Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate5Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate5Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate5Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate5Per.InlineText = "%"
        Me.txtSrate5Per.IsNegativeAllowed = False
        Me.txtSrate5Per.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSrate5Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtSrate5Per.MaxLength = 8
        Me.txtSrate5Per.MaxLines = 0.0R
        Me.txtSrate5Per.MaxValue = 900000.0R
        Me.txtSrate5Per.MinValue = 0.0R
        Me.txtSrate5Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate5Per.Name = "txtSrate5Per"
        Me.txtSrate5Per.ShowSearchButton = False
        Me.txtSrate5Per.Size = New System.Drawing.Size(17, ctaxPer)
        Me.txtSrate5Per.SuppressNavigation = False
        Me.txtSrate5Per.TabIndex = 17
        Me.txtSrate5Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpTaxPer
        '
        Me.tlpTaxPer.ColumnCount = 1
        Me.tlpTaxPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxPer.Controls.Add(Me.txtTaxPer, 0, 1)
        Me.tlpTaxPer.Controls.Add(Me.LabelDCS27, 0, 0)
        Me.tlpTaxPer.Location = New System.Drawing.Point(713, 53)
        Me.tlpTaxPer.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpTaxPer.Name = "tlpTaxPer"
        Me.tlpTaxPer.RowCount = 2
        Me.tlpTaxPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxPer.Size = New System.Drawing.Size(68, cStrOfferDetails)
        Me.tlpTaxPer.TabIndex = 16
        '
        'txtTaxPer
        '
        Me.txtTaxPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtTaxPer.DecimalPlaces = 5
        Me.txtTaxPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxPer.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxPer.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxPer.InlineText = "Tax Per"
        Me.txtTaxPer.IsNegativeAllowed = False
        Me.txtTaxPer.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtTaxPer.MaxLength = 8
        Me.txtTaxPer.MaxLines = 0.0R
        Me.txtTaxPer.MaxValue = 900000.0R
        Me.txtTaxPer.MinValue = 0.0R
        Me.txtTaxPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxPer.Name = "txtTaxPer"
        Me.txtTaxPer.ShowSearchButton = False
        Me.txtTaxPer.Size = New System.Drawing.Size(62, ctaxPer)
        Me.txtTaxPer.SuppressNavigation = False
        Me.txtTaxPer.TabIndex = cSRate3Per
        Me.txtTaxPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'LabelDCS27
        '
        Me.LabelDCS27.AutoSize = True
        Me.LabelDCS27.DisableRightButtonSwap = False
        Me.LabelDCS27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS27.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS27.Name = "LabelDCS27"
        Me.LabelDCS27.SecondaryText = Nothing
        Me.LabelDCS27.Size = New System.Drawing.Size(62, 20)
        Me.LabelDCS27.TabIndex = cNetAmount
        Me.LabelDCS27.Text = "Tax Per"
        Me.LabelDCS27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpTaxInclusive
        '
        Me.tlpTaxInclusive.ColumnCount = 1
        Me.tlpTaxInclusive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaxInclusive.Controls.Add(Me.cboTaxInclusive, 0, 1)
        Me.tlpTaxInclusive.Controls.Add(Me.LabelDCS28, 0, 0)
        Me.tlpTaxInclusive.Location = New System.Drawing.Point(783, 53)
        Me.tlpTaxInclusive.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpTaxInclusive.Name = "tlpTaxInclusive"
        Me.tlpTaxInclusive.RowCount = 2
        Me.tlpTaxInclusive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxInclusive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaxInclusive.Size = New System.Drawing.Size(68, cStrOfferDetails)
        Me.tlpTaxInclusive.TabIndex = 17
        '
        'cboTaxInclusive
        '
        Me.cboTaxInclusive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTaxInclusive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxInclusive.FocusBackColor = System.Drawing.Color.White
        Me.cboTaxInclusive.FocusForeColor = System.Drawing.Color.Black
        Me.cboTaxInclusive.FormattingEnabled = True
        Me.cboTaxInclusive.Items.AddRange(New Object() {"Inclusive", "Exclusive"})
        Me.cboTaxInclusive.Location = New System.Drawing.Point(3, cSRate3)
        Me.cboTaxInclusive.Name = "cboTaxInclusive"
        Me.cboTaxInclusive.Size = New System.Drawing.Size(62, ctaxable)
        Me.cboTaxInclusive.StrictItemSelect = False
        Me.cboTaxInclusive.SuppressNavigation = False
        Me.cboTaxInclusive.TabIndex = cSRate3
        '
        'LabelDCS28
        '
        Me.LabelDCS28.AutoSize = True
        Me.LabelDCS28.DisableRightButtonSwap = False
        Me.LabelDCS28.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS28.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS28.Name = "LabelDCS28"
        Me.LabelDCS28.SecondaryText = Nothing
        Me.LabelDCS28.Size = New System.Drawing.Size(62, 20)
        Me.LabelDCS28.TabIndex = cItemID
        Me.LabelDCS28.Text = "Tax"
        Me.LabelDCS28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanelDCS21
        '
        Me.TableLayoutPanelDCS21.ColumnCount = 1
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS21.Controls.Add(Me.btnFill, 0, 1)
        Me.TableLayoutPanelDCS21.Location = New System.Drawing.Point(855, 55)
        Me.TableLayoutPanelDCS21.Name = "TableLayoutPanelDCS21"
        Me.TableLayoutPanelDCS21.RowCount = 2
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanelDCS21.Size = New System.Drawing.Size(68, cAgentCommPer)
        Me.TableLayoutPanelDCS21.TabIndex = 18
        '
        'btnFill
        '
        Me.btnFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFill.FlatAppearance.BorderSize = 0
        Me.btnFill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFill.Image = CType(resources.GetObject("btnFill.Image"), System.Drawing.Image)
        Me.btnFill.Location = New System.Drawing.Point(3, cSRate2)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(62, cSRate3)
        Me.btnFill.TabIndex = cSRate4Per
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS30
        '
        Me.TableLayoutPanelDCS30.ColumnCount = 1
        Me.TableLayoutPanelDCS30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS30.Controls.Add(Me.LabelDCS8, 0, 0)
        Me.TableLayoutPanelDCS30.Controls.Add(Me.txtNetAmount, 0, 1)
        Me.TableLayoutPanelDCS30.Location = New System.Drawing.Point(3, 108)
        Me.TableLayoutPanelDCS30.Name = "TableLayoutPanelDCS30"
        Me.TableLayoutPanelDCS30.RowCount = 2
        Me.TableLayoutPanelDCS30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.55319!))
        Me.TableLayoutPanelDCS30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.44681!))
        Me.TableLayoutPanelDCS30.Size = New System.Drawing.Size(96, cAgentCommPer)
        Me.TableLayoutPanelDCS30.TabIndex = 20
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(90, 19)
        Me.LabelDCS8.TabIndex = 69
        Me.LabelDCS8.Text = "Net Amount"
        Me.LabelDCS8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNetAmount
        '
        Me.txtNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmount.DisableRightButtonSwap = False
        Me.txtNetAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNetAmount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtNetAmount.Location = New System.Drawing.Point(3, 19)
        Me.txtNetAmount.Name = "txtNetAmount"
        Me.txtNetAmount.SecondaryText = Nothing
        Me.txtNetAmount.Size = New System.Drawing.Size(90, cMRP)
        Me.txtNetAmount.TabIndex = cCCessPer
        Me.txtNetAmount.Text = "NetAmount"
        '
        'tlpBatchMode
        '
        Me.tlpBatchMode.ColumnCount = 1
        Me.tlpBatchMode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBatchMode.Controls.Add(Me.lblbatchMode, 0, 1)
        Me.tlpBatchMode.Location = New System.Drawing.Point(103, 106)
        Me.tlpBatchMode.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpBatchMode.Name = "tlpBatchMode"
        Me.tlpBatchMode.RowCount = 2
        Me.tlpBatchMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.55319!))
        Me.tlpBatchMode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.44681!))
        Me.tlpBatchMode.Size = New System.Drawing.Size(56, cAgentCommPer)
        Me.tlpBatchMode.TabIndex = 18
        Me.tlpBatchMode.Visible = False
        '
        'lblbatchMode
        '
        Me.lblbatchMode.AutoSize = True
        Me.lblbatchMode.DisableRightButtonSwap = False
        Me.lblbatchMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblbatchMode.Location = New System.Drawing.Point(3, 19)
        Me.lblbatchMode.Name = "lblbatchMode"
        Me.lblbatchMode.SecondaryText = Nothing
        Me.lblbatchMode.Size = New System.Drawing.Size(cStrOfferDetails, cMRP)
        Me.lblbatchMode.TabIndex = 108
        Me.lblbatchMode.Text = "00"
        '
        'tlpItemName
        '
        Me.tlpItemName.ColumnCount = 1
        Me.tlpItemName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpItemName.Controls.Add(Me.txtItemName, 0, 1)
        Me.tlpItemName.Controls.Add(Me.LabelDCS25, 0, 0)
        Me.tlpItemName.Location = New System.Drawing.Point(161, 106)
        Me.tlpItemName.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpItemName.Name = "tlpItemName"
        Me.tlpItemName.RowCount = 2
        Me.tlpItemName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.55319!))
        Me.tlpItemName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.44681!))
        Me.tlpItemName.Size = New System.Drawing.Size(178, cAgentCommPer)
        Me.tlpItemName.TabIndex = 74
        '
        'txtItemName
        '
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.DisableRightButtonSwap = False
        Me.txtItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemName.Location = New System.Drawing.Point(3, 19)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.SecondaryText = Nothing
        Me.txtItemName.Size = New System.Drawing.Size(172, cMRP)
        Me.txtItemName.TabIndex = 75
        '
        'LabelDCS25
        '
        Me.LabelDCS25.AutoSize = True
        Me.LabelDCS25.DisableRightButtonSwap = False
        Me.LabelDCS25.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS25.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS25.Name = "LabelDCS25"
        Me.LabelDCS25.SecondaryText = Nothing
        Me.LabelDCS25.Size = New System.Drawing.Size(172, 19)
        Me.LabelDCS25.TabIndex = 76
        Me.LabelDCS25.Text = "Item Name"
        '
        'flpTopPanel
        '
        Me.flpTopPanel.AutoSize = True
        Me.flpTopPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpmaintable.SetColumnSpan(Me.flpTopPanel, 2)
        Me.flpTopPanel.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.flpTopPanel.Controls.Add(Me.tlpVchNoauto)
        Me.flpTopPanel.Controls.Add(Me.TableLayoutPanelDCS10Inv)
        Me.flpTopPanel.Controls.Add(Me.TableLayoutPanelDCS12InvBs)
        Me.flpTopPanel.Controls.Add(Me.tlpMOP)
        Me.flpTopPanel.Controls.Add(Me.tlpRefNo)
        Me.flpTopPanel.Controls.Add(Me.tlpCostCentre)
        Me.flpTopPanel.Controls.Add(Me.tlpEffectiveDate)
        Me.flpTopPanel.Controls.Add(Me.tlpEffectiveDateBs)
        Me.flpTopPanel.Controls.Add(Me.tlpStockEffectiveDate)
        Me.flpTopPanel.Controls.Add(Me.tlpStockEffectiveDateBs)
        Me.flpTopPanel.Controls.Add(Me.tlpTaxMode)
        Me.flpTopPanel.Controls.Add(Me.tlpStaff)
        Me.flpTopPanel.Controls.Add(Me.tlpParty)
        Me.flpTopPanel.Controls.Add(Me.tlpMobileNo)
        Me.flpTopPanel.Controls.Add(Me.tlpTaxRegnNo)
        Me.flpTopPanel.Controls.Add(Me.tlpStateCode)
        Me.flpTopPanel.Controls.Add(Me.tlpBillType)
        Me.flpTopPanel.Controls.Add(Me.chkInTransit)
        Me.flpTopPanel.Controls.Add(Me.chkApplyFloodCess)
        Me.flpTopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpTopPanel.Location = New System.Drawing.Point(3, 3)
        Me.flpTopPanel.Name = "flpTopPanel"
        Me.flpTopPanel.Size = New System.Drawing.Size(1014, 126)
        Me.flpTopPanel.TabIndex = 0
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 1
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS44, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.txtvchnoPrefix, 0, 1)
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS3.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 3
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.78265!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.2482!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.969144!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(68, 55)
        Me.TableLayoutPanelDCS3.TabIndex = 1
        '
        'LabelDCS44
        '
        Me.LabelDCS44.AutoSize = True
        Me.LabelDCS44.DisableRightButtonSwap = False
        Me.LabelDCS44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS44.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS44.Name = "LabelDCS44"
        Me.LabelDCS44.SecondaryText = Nothing
        Me.LabelDCS44.Size = New System.Drawing.Size(62, cSRate2)
        Me.LabelDCS44.TabIndex = 7
        Me.LabelDCS44.Text = "Prefix"
        '
        'txtvchnoPrefix
        '
        Me.txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number1
        Me.txtvchnoPrefix.DecimalPlaces = 0
        Me.txtvchnoPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtvchnoPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtvchnoPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtvchnoPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtvchnoPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtvchnoPrefix.InlineText = Nothing
        Me.txtvchnoPrefix.IsNegativeAllowed = False
        Me.txtvchnoPrefix.Location = New System.Drawing.Point(3, cSRate4)
        Me.txtvchnoPrefix.Margin = New System.Windows.Forms.Padding(3, 4, 0, 4)
        Me.txtvchnoPrefix.MaxLength = 20
        Me.txtvchnoPrefix.MaxLines = 0.0R
        Me.txtvchnoPrefix.MaxValue = 0.0R
        Me.txtvchnoPrefix.MinValue = 0.0R
        Me.txtvchnoPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvchnoPrefix.Name = "txtvchnoPrefix"
        Me.txtvchnoPrefix.ShowSearchButton = False
        Me.txtvchnoPrefix.Size = New System.Drawing.Size(65, ctaxPer)
        Me.txtvchnoPrefix.SuppressNavigation = False
        Me.txtvchnoPrefix.TabIndex = 3
        Me.txtvchnoPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'tlpVchNoauto
        '
        Me.tlpVchNoauto.ColumnCount = 1
        Me.tlpVchNoauto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpVchNoauto.Controls.Add(Me.Label9, 0, 0)
        Me.tlpVchNoauto.Controls.Add(Me.txtVchNo, 0, 1)
        Me.tlpVchNoauto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpVchNoauto.Location = New System.Drawing.Point(71, 3)
        Me.tlpVchNoauto.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.tlpVchNoauto.Name = "tlpVchNoauto"
        Me.tlpVchNoauto.RowCount = 2
        Me.tlpVchNoauto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpVchNoauto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpVchNoauto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpVchNoauto.Size = New System.Drawing.Size(71, 55)
        Me.tlpVchNoauto.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.DisableRightButtonSwap = False
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.SecondaryText = Nothing
        Me.Label9.Size = New System.Drawing.Size(65, cSRate3Per)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Invoice Number"
        '
        'txtVchNo
        '
        Me.txtVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number2
        Me.txtVchNo.DecimalPlaces = 0
        Me.txtVchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNo.InlineText = Nothing
        Me.txtVchNo.IsNegativeAllowed = False
        Me.txtVchNo.Location = New System.Drawing.Point(0, cSRate5Per)
        Me.txtVchNo.Margin = New System.Windows.Forms.Padding(0, 4, 3, 4)
        Me.txtVchNo.MaxLength = 20
        Me.txtVchNo.MaxLines = 0.0R
        Me.txtVchNo.MaxValue = 0.0R
        Me.txtVchNo.MinValue = 0.0R
        Me.txtVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNo.Name = "txtVchNo"
        Me.txtVchNo.ShowSearchButton = False
        Me.txtVchNo.Size = New System.Drawing.Size(68, ctaxPer)
        Me.txtVchNo.SuppressNavigation = False
        Me.txtVchNo.TabIndex = 0
        Me.txtVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Number2
        '
        'TableLayoutPanelDCS10Inv
        '
        Me.TableLayoutPanelDCS10Inv.ColumnCount = 1
        Me.TableLayoutPanelDCS10Inv.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS10Inv.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanelDCS10Inv.Controls.Add(Me.dtpVchDate, 0, 1)
        Me.TableLayoutPanelDCS10Inv.Location = New System.Drawing.Point(148, 3)
        Me.TableLayoutPanelDCS10Inv.Name = "TableLayoutPanelDCS10Inv"
        Me.TableLayoutPanelDCS10Inv.RowCount = 2
        Me.TableLayoutPanelDCS10Inv.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.TableLayoutPanelDCS10Inv.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.TableLayoutPanelDCS10Inv.Size = New System.Drawing.Size(123, 55)
        Me.TableLayoutPanelDCS10Inv.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.DisableRightButtonSwap = False
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.SecondaryText = Nothing
        Me.Label10.Size = New System.Drawing.Size(117, cSRate3Per)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Invoice Date"
        '
        'dtpVchDate
        '
        Me.dtpVchDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVchDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchDate.Location = New System.Drawing.Point(3, cSRate5Per)
        Me.dtpVchDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpVchDate.Name = "dtpVchDate"
        Me.dtpVchDate.Size = New System.Drawing.Size(117, ctaxable)
        Me.dtpVchDate.TabIndex = 1
        Me.dtpVchDate.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchDate.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'TableLayoutPanelDCS12InvBs
        '
        Me.TableLayoutPanelDCS12InvBs.ColumnCount = 1
        Me.TableLayoutPanelDCS12InvBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS12InvBs.Controls.Add(Me.LabelDCS40, 0, 0)
        Me.TableLayoutPanelDCS12InvBs.Controls.Add(Me.bsDatePicker1, 0, 1)
        Me.TableLayoutPanelDCS12InvBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12InvBs.Location = New System.Drawing.Point(277, 3)
        Me.TableLayoutPanelDCS12InvBs.Name = "TableLayoutPanelDCS12InvBs"
        Me.TableLayoutPanelDCS12InvBs.RowCount = 3
        Me.TableLayoutPanelDCS12InvBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.19608!))
        Me.TableLayoutPanelDCS12InvBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.960784!))
        Me.TableLayoutPanelDCS12InvBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.84314!))
        Me.TableLayoutPanelDCS12InvBs.Size = New System.Drawing.Size(277, 55)
        Me.TableLayoutPanelDCS12InvBs.TabIndex = 4
        '
        'LabelDCS40
        '
        Me.LabelDCS40.AutoSize = True
        Me.LabelDCS40.DisableRightButtonSwap = False
        Me.LabelDCS40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS40.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS40.Name = "LabelDCS40"
        Me.LabelDCS40.SecondaryText = Nothing
        Me.LabelDCS40.Size = New System.Drawing.Size(271, cSRate3Per)
        Me.LabelDCS40.TabIndex = 10
        Me.LabelDCS40.Text = "Invoice Date"
        '
        'bsDatePicker1
        '
        Me.bsDatePicker1.AutoSize = True
        Me.bsDatePicker1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bsDatePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsDatePicker1.Location = New System.Drawing.Point(0, cSRate3Per)
        Me.bsDatePicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.bsDatePicker1.MaximumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.bsDatePicker1.MinimumSize = New System.Drawing.Size(265, cSRate5Per)
        Me.bsDatePicker1.Name = "bsDatePicker1"
        Me.bsDatePicker1.Size = New System.Drawing.Size(265, cSRate5Per)
        Me.bsDatePicker1.TabIndex = 2
        '
        'tlpMOP
        '
        Me.tlpMOP.ColumnCount = 1
        Me.tlpMOP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMOP.Controls.Add(Me.cmbMOP, 0, 1)
        Me.tlpMOP.Controls.Add(Me.Label14, 0, 0)
        Me.tlpMOP.Location = New System.Drawing.Point(560, 3)
        Me.tlpMOP.Name = "tlpMOP"
        Me.tlpMOP.RowCount = 2
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.0!))
        Me.tlpMOP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.0!))
        Me.tlpMOP.Size = New System.Drawing.Size(105, 55)
        Me.tlpMOP.TabIndex = 5
        '
        'cmbMOP
        '
        Me.cmbMOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMOP.FocusBackColor = System.Drawing.Color.White
        Me.cmbMOP.FocusForeColor = System.Drawing.Color.Black
    End Sub
End Class
