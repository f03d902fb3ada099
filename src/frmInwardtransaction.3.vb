Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.tlpRoundOff.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRoundOff.Controls.Add(Me.lblRoundOff, 0, 0)
        Me.tlpRoundOff.Controls.Add(Me.txtRoundOff, 0, 1)
        Me.tlpRoundOff.Location = New System.Drawing.Point(555, 1)
        Me.tlpRoundOff.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpRoundOff.Name = "tlpRoundOff"
        Me.tlpRoundOff.RowCount = 2
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRoundOff.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRoundOff.Size = New System.Drawing.Size(108, cCoolie)
        Me.tlpRoundOff.TabIndex = 3
        '
        'lblRoundOff
        '
        Me.lblRoundOff.AutoSize = True
        Me.lblRoundOff.DisableRightButtonSwap = False
        Me.lblRoundOff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRoundOff.Location = New System.Drawing.Point(3, 0)
        Me.lblRoundOff.Name = "lblRoundOff"
        Me.lblRoundOff.SecondaryText = Nothing
        Me.lblRoundOff.Size = New System.Drawing.Size(102, 20)
        Me.lblRoundOff.TabIndex = cCCessPer
        Me.lblRoundOff.Text = "RoundOff"
        '
        'txtRoundOff
        '
        Me.txtRoundOff.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtRoundOff.DecimalPlaces = 4
        Me.txtRoundOff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRoundOff.FocusBackColor = System.Drawing.Color.White
        Me.txtRoundOff.FocusForeColor = System.Drawing.Color.Black
        Me.txtRoundOff.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRoundOff.ForeColor = System.Drawing.Color.Silver
        Me.txtRoundOff.InlineText = "RoundOff"
        Me.txtRoundOff.IsNegativeAllowed = True
        Me.txtRoundOff.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtRoundOff.MaxLength = 15
        Me.txtRoundOff.MaxLines = 0R
        Me.txtRoundOff.MaxValue = 0R
        Me.txtRoundOff.MinValue = 0R
        Me.txtRoundOff.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.ShowSearchButton = False
        Me.txtRoundOff.Size = New System.Drawing.Size(102, ctaxPer)
        Me.txtRoundOff.SuppressNavigation = False
        Me.txtRoundOff.TabIndex = CcessAmt
        Me.txtRoundOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRoundOff.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'tlpOtherExpense
        '
        Me.tlpOtherExpense.ColumnCount = 1
        Me.tlpOtherExpense.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOtherExpense.Controls.Add(Me.lblOtherexpense, 0, 0)
        Me.tlpOtherExpense.Controls.Add(Me.txtOtherExpense, 0, 1)
        Me.tlpOtherExpense.Location = New System.Drawing.Point(665, 1)
        Me.tlpOtherExpense.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpOtherExpense.Name = "tlpOtherExpense"
        Me.tlpOtherExpense.RowCount = 2
        Me.tlpOtherExpense.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.30435!))
        Me.tlpOtherExpense.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.69565!))
        Me.tlpOtherExpense.Size = New System.Drawing.Size(108, cCoolie)
        Me.tlpOtherExpense.TabIndex = 4
        '
        'lblOtherexpense
        '
        Me.lblOtherexpense.AutoSize = True
        Me.lblOtherexpense.DisableRightButtonSwap = False
        Me.lblOtherexpense.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblOtherexpense.Location = New System.Drawing.Point(3, 0)
        Me.lblOtherexpense.Name = "lblOtherexpense"
        Me.lblOtherexpense.SecondaryText = Nothing
        Me.lblOtherexpense.Size = New System.Drawing.Size(102, 19)
        Me.lblOtherexpense.TabIndex = cItemID
        Me.lblOtherexpense.Text = "Other Expense"
        '
        'txtOtherExpense
        '
        Me.txtOtherExpense.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtOtherExpense.DecimalPlaces = 4
        Me.txtOtherExpense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOtherExpense.FocusBackColor = System.Drawing.Color.White
        Me.txtOtherExpense.FocusForeColor = System.Drawing.Color.Black
        Me.txtOtherExpense.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOtherExpense.ForeColor = System.Drawing.Color.Silver
        Me.txtOtherExpense.InlineText = "Other Expense"
        Me.txtOtherExpense.IsNegativeAllowed = False
        Me.txtOtherExpense.Location = New System.Drawing.Point(3, cSRate3Per)
        Me.txtOtherExpense.MaxLength = 15
        Me.txtOtherExpense.MaxLines = 0R
        Me.txtOtherExpense.MaxValue = 0R
        Me.txtOtherExpense.MinValue = 0R
        Me.txtOtherExpense.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOtherExpense.Name = "txtOtherExpense"
        Me.txtOtherExpense.ShowSearchButton = False
        Me.txtOtherExpense.Size = New System.Drawing.Size(102, ctaxPer)
        Me.txtOtherExpense.SuppressNavigation = False
        Me.txtOtherExpense.TabIndex = cItemID
        Me.txtOtherExpense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOtherExpense.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'tlpCashDiscount
        '
        Me.tlpCashDiscount.ColumnCount = 1
        Me.tlpCashDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCashDiscount.Controls.Add(Me.txtCashDiscount, 0, 1)
        Me.tlpCashDiscount.Controls.Add(Me.lblcashDiscount, 0, 0)
        Me.tlpCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCashDiscount.Location = New System.Drawing.Point(0, 53)
        Me.tlpCashDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCashDiscount.Name = "tlpCashDiscount"
        Me.tlpCashDiscount.RowCount = 2
        Me.tlpCashDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCashDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCashDiscount.Size = New System.Drawing.Size(108, 0)
        Me.tlpCashDiscount.TabIndex = 5
        '
        'txtCashDiscount
        '
        Me.txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtCashDiscount.DecimalPlaces = 4
        Me.txtCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtCashDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCashDiscount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCashDiscount.ForeColor = System.Drawing.Color.Silver
        Me.txtCashDiscount.InlineText = "Cash Discount"
        Me.txtCashDiscount.IsNegativeAllowed = False
        Me.txtCashDiscount.Location = New System.Drawing.Point(3, cSRate4Per)
        Me.txtCashDiscount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCashDiscount.MaxLength = 15
        Me.txtCashDiscount.MaxLines = 0R
        Me.txtCashDiscount.MaxValue = 0R
        Me.txtCashDiscount.MinValue = 0R
        Me.txtCashDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCashDiscount.Name = "txtCashDiscount"
        Me.txtCashDiscount.ShowSearchButton = False
        Me.txtCashDiscount.Size = New System.Drawing.Size(102, ctaxPer)
        Me.txtCashDiscount.SuppressNavigation = False
        Me.txtCashDiscount.TabIndex = cGrossValueAfterRateDiscount
        Me.txtCashDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'lblcashDiscount
        '
        Me.lblcashDiscount.AutoSize = True
        Me.lblcashDiscount.DisableRightButtonSwap = False
        Me.lblcashDiscount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblcashDiscount.Location = New System.Drawing.Point(3, 0)
        Me.lblcashDiscount.Name = "lblcashDiscount"
        Me.lblcashDiscount.SecondaryText = Nothing
        Me.lblcashDiscount.Size = New System.Drawing.Size(102, 20)
        Me.lblcashDiscount.TabIndex = cPrate
        Me.lblcashDiscount.Text = "Cash Discount"
        '
        'flpItem2
        '
        Me.tlbgrid.SetColumnSpan(Me.flpItem2, 9)
        Me.flpItem2.Controls.Add(Me.tlpItemSearch)
        Me.flpItem2.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.flpItem2.Controls.Add(Me.TableLayoutPanelDCS13)
        Me.flpItem2.Controls.Add(Me.tlpBatch)
        Me.flpItem2.Controls.Add(Me.tlpExpiry)
        Me.flpItem2.Controls.Add(Me.tlpMRP)
        Me.flpItem2.Controls.Add(Me.tlpPrate)
        Me.flpItem2.Controls.Add(Me.tlpQty)
        Me.flpItem2.Controls.Add(Me.tlpFree)
        Me.flpItem2.Controls.Add(Me.tlpRateDisc)
        Me.flpItem2.Controls.Add(Me.tlpItemDiscPer)
        Me.flpItem2.Controls.Add(Me.tlpItemDiscAmt)
        Me.flpItem2.Controls.Add(Me.tlpSrate1)
        Me.flpItem2.Controls.Add(Me.tlpSrate2)
        Me.flpItem2.Controls.Add(Me.tlpSrate3)
        Me.flpItem2.Controls.Add(Me.tlpSrate4)
        Me.flpItem2.Controls.Add(Me.tlpSrate5)
        Me.flpItem2.Controls.Add(Me.tlpTaxPer)
        Me.flpItem2.Controls.Add(Me.tlpTaxInclusive)
        Me.flpItem2.Controls.Add(Me.TableLayoutPanelDCS21)
        Me.flpItem2.Controls.Add(Me.TableLayoutPanelDCS30)
        Me.flpItem2.Controls.Add(Me.tlpBatchMode)
        Me.flpItem2.Controls.Add(Me.tlpItemName)
        Me.flpItem2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpItem2.Location = New System.Drawing.Point(3, 3)
        Me.flpItem2.Name = "flpItem2"
        Me.flpItem2.Size = New System.Drawing.Size(1008, 104)
        Me.flpItem2.TabIndex = 1
        '
        'tlpItemSearch
        '
        Me.tlpItemSearch.ColumnCount = 1
        Me.tlpItemSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemSearch.Controls.Add(Me.txtSearch, 0, 1)
        Me.tlpItemSearch.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.tlpItemSearch.Location = New System.Drawing.Point(1, 1)
        Me.tlpItemSearch.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpItemSearch.Name = "tlpItemSearch"
        Me.tlpItemSearch.RowCount = 2
        Me.tlpItemSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemSearch.Size = New System.Drawing.Size(253, cStrOfferDetails)
        Me.tlpItemSearch.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(247, ctaxable)
        Me.txtSearch.TabIndex = 1
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(247, 20)
        Me.LabelDCS3.TabIndex = cSRate3
        Me.LabelDCS3.Text = "Item Search [Down Key]"
        Me.LabelDCS3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 1
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblQoh, 0, 1)
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(255, 0)
        Me.TableLayoutPanelDCS5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 2
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(cCoolie, cStrOfferDetails)
        Me.TableLayoutPanelDCS5.TabIndex = 15
        '
        'lblQoh
        '
        Me.lblQoh.AutoSize = True
        Me.lblQoh.BackColor = System.Drawing.Color.Black
        Me.lblQoh.DisableRightButtonSwap = False
        Me.lblQoh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQoh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblQoh.Location = New System.Drawing.Point(4, cSRate4Per)
        Me.lblQoh.Margin = New System.Windows.Forms.Padding(4)
        Me.lblQoh.Name = "lblQoh"
        Me.lblQoh.SecondaryText = Nothing
        Me.lblQoh.Size = New System.Drawing.Size(cPrate, cSRate3Per)
        Me.lblQoh.TabIndex = 96
        Me.lblQoh.Text = "0"
        Me.lblQoh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS13
        '
        Me.TableLayoutPanelDCS13.ColumnCount = 1
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS13.Controls.Add(Me.cmbUnit, 0, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.LabelDCS22, 0, 0)
        Me.TableLayoutPanelDCS13.Location = New System.Drawing.Point(304, 1)
        Me.TableLayoutPanelDCS13.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanelDCS13.Name = "TableLayoutPanelDCS13"
        Me.TableLayoutPanelDCS13.RowCount = 2
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS13.Size = New System.Drawing.Size(101, cStrOfferDetails)
        Me.TableLayoutPanelDCS13.TabIndex = 1
        '
        'cmbUnit
        '
        Me.cmbUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnit.FocusBackColor = System.Drawing.Color.White
        Me.cmbUnit.FocusForeColor = System.Drawing.Color.Black
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.Location = New System.Drawing.Point(3, cSRate3)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(95, ctaxable)
        Me.cmbUnit.StrictItemSelect = False
        Me.cmbUnit.SuppressNavigation = False
        Me.cmbUnit.TabIndex = 2
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS22.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(95, 20)
        Me.LabelDCS22.TabIndex = 104
        Me.LabelDCS22.Text = "Unit"
        Me.LabelDCS22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpBatch
        '
        Me.tlpBatch.ColumnCount = 1
        Me.tlpBatch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBatch.Controls.Add(Me.cboBatch, 0, 1)
        Me.tlpBatch.Controls.Add(Me.lblBatch, 0, 0)
        Me.tlpBatch.Location = New System.Drawing.Point(407, 1)
        Me.tlpBatch.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpBatch.Name = "tlpBatch"
        Me.tlpBatch.RowCount = 2
        Me.tlpBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBatch.Size = New System.Drawing.Size(198, cStrOfferDetails)
        Me.tlpBatch.TabIndex = 2
        '
        'cboBatch
        '
        Me.cboBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboBatch.FocusBackColor = System.Drawing.Color.White
        Me.cboBatch.FocusForeColor = System.Drawing.Color.Black
        Me.cboBatch.FormattingEnabled = True
        Me.cboBatch.Location = New System.Drawing.Point(3, cSRate3)
        Me.cboBatch.Name = "cboBatch"
        Me.cboBatch.Size = New System.Drawing.Size(192, ctaxable)
        Me.cboBatch.StrictItemSelect = False
        Me.cboBatch.SuppressNavigation = False
        Me.cboBatch.TabIndex = 3
        '
        'lblBatch
        '
        Me.lblBatch.AutoSize = True
        Me.lblBatch.DisableRightButtonSwap = False
        Me.lblBatch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBatch.Location = New System.Drawing.Point(3, 0)
        Me.lblBatch.Name = "lblBatch"
        Me.lblBatch.SecondaryText = Nothing
        Me.lblBatch.Size = New System.Drawing.Size(192, 20)
        Me.lblBatch.TabIndex = 98
        Me.lblBatch.Text = "Batch"
        Me.lblBatch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpExpiry
        '
        Me.tlpExpiry.ColumnCount = 1
        Me.tlpExpiry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpExpiry.Controls.Add(Me.dtpexpiry, 0, 1)
        Me.tlpExpiry.Controls.Add(Me.LabelDCS21, 0, 0)
        Me.tlpExpiry.Location = New System.Drawing.Point(607, 1)
        Me.tlpExpiry.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpExpiry.Name = "tlpExpiry"
        Me.tlpExpiry.RowCount = 2
        Me.tlpExpiry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpExpiry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpExpiry.Size = New System.Drawing.Size(91, cStrOfferDetails)
        Me.tlpExpiry.TabIndex = 3
        '
        'dtpexpiry
        '
        Me.dtpexpiry.CustomFormat = "dd-MMM-yyyy"
        Me.dtpexpiry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpexpiry.FocusBackColor = System.Drawing.Color.White
        Me.dtpexpiry.FocusForeColor = System.Drawing.Color.Black
        Me.dtpexpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpexpiry.Location = New System.Drawing.Point(3, cSRate3)
        Me.dtpexpiry.Name = "dtpexpiry"
        Me.dtpexpiry.Size = New System.Drawing.Size(85, ctaxable)
        Me.dtpexpiry.TabIndex = 4
        Me.dtpexpiry.Value = New Date(2019, 6, cSRate4Per, 0, 0, 0, 0)
        Me.dtpexpiry.ValueFormatted = New Date(2019, 6, cSRate4Per, 0, 0, 0, 0)
        '
        'LabelDCS21
        '
        Me.LabelDCS21.AutoSize = True
        Me.LabelDCS21.DisableRightButtonSwap = False
        Me.LabelDCS21.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS21.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS21.Name = "LabelDCS21"
        Me.LabelDCS21.SecondaryText = Nothing
        Me.LabelDCS21.Size = New System.Drawing.Size(85, 20)
        Me.LabelDCS21.TabIndex = 102
        Me.LabelDCS21.Text = "Expiry "
        Me.LabelDCS21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpMRP
        '
        Me.tlpMRP.ColumnCount = 1
        Me.tlpMRP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMRP.Controls.Add(Me.txtMRP, 0, 1)
        Me.tlpMRP.Controls.Add(Me.LabelDCS20, 0, 0)
        Me.tlpMRP.Location = New System.Drawing.Point(700, 1)
        Me.tlpMRP.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpMRP.Name = "tlpMRP"
        Me.tlpMRP.RowCount = 2
        Me.tlpMRP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMRP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMRP.Size = New System.Drawing.Size(71, cStrOfferDetails)
        Me.tlpMRP.TabIndex = 4
        '
        'txtMRP
        '
        Me.txtMRP.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtMRP.DecimalPlaces = 0
        Me.txtMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMRP.FocusBackColor = System.Drawing.Color.White
        Me.txtMRP.FocusForeColor = System.Drawing.Color.Black
        Me.txtMRP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMRP.ForeColor = System.Drawing.Color.Silver
        Me.txtMRP.InlineText = Nothing
        Me.txtMRP.IsNegativeAllowed = False
        Me.txtMRP.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtMRP.MaxLines = 0R
        Me.txtMRP.MaxValue = 0R
        Me.txtMRP.MinValue = 0R
        Me.txtMRP.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMRP.Name = "txtMRP"
        Me.txtMRP.ShowSearchButton = False
        Me.txtMRP.Size = New System.Drawing.Size(65, ctaxPer)
        Me.txtMRP.SuppressNavigation = False
        Me.txtMRP.TabIndex = 5
        Me.txtMRP.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'LabelDCS20
        '
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS20.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
        Me.LabelDCS20.Size = New System.Drawing.Size(65, 20)
        Me.LabelDCS20.TabIndex = 100
        Me.LabelDCS20.Text = "MRP"
        Me.LabelDCS20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpPrate
        '
        Me.tlpPrate.ColumnCount = 1
        Me.tlpPrate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrate.Controls.Add(Me.txtrate, 0, 1)
        Me.tlpPrate.Controls.Add(Me.LabelDCS2, 0, 0)
        Me.tlpPrate.Location = New System.Drawing.Point(773, 1)
        Me.tlpPrate.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpPrate.Name = "tlpPrate"
        Me.tlpPrate.RowCount = 2
        Me.tlpPrate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPrate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPrate.Size = New System.Drawing.Size(67, cStrOfferDetails)
        Me.tlpPrate.TabIndex = 5
        '
        'txtrate
        '
        Me.txtrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtrate.DecimalPlaces = 3
        Me.txtrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtrate.FocusBackColor = System.Drawing.Color.White
        Me.txtrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtrate.ForeColor = System.Drawing.Color.Silver
        Me.txtrate.InlineText = Nothing
        Me.txtrate.IsNegativeAllowed = False
        Me.txtrate.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtrate.MaxLines = 0R
        Me.txtrate.MaxValue = 0R
        Me.txtrate.MinValue = 0R
        Me.txtrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtrate.Name = "txtrate"
        Me.txtrate.ShowSearchButton = False
        Me.txtrate.Size = New System.Drawing.Size(61, ctaxPer)
        Me.txtrate.SuppressNavigation = False
        Me.txtrate.TabIndex = 6
        Me.txtrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(61, 20)
        Me.LabelDCS2.TabIndex = cBatchMode
        Me.LabelDCS2.Text = "P Rate"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpQty
        '
        Me.tlpQty.ColumnCount = 1
        Me.tlpQty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQty.Controls.Add(Me.txtQty, 0, 1)
        Me.tlpQty.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.tlpQty.Location = New System.Drawing.Point(842, 1)
        Me.tlpQty.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpQty.Name = "tlpQty"
        Me.tlpQty.RowCount = 2
        Me.tlpQty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpQty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpQty.Size = New System.Drawing.Size(75, cStrOfferDetails)
        Me.tlpQty.TabIndex = 6
        '
        'txtQty
        '
        Me.txtQty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Integer
        Me.txtQty.DecimalPlaces = 0
        Me.txtQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQty.FocusBackColor = System.Drawing.Color.White
        Me.txtQty.FocusForeColor = System.Drawing.Color.Black
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQty.ForeColor = System.Drawing.Color.Silver
        Me.txtQty.InlineText = Nothing
        Me.txtQty.IsNegativeAllowed = False
        Me.txtQty.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtQty.MaxLines = 0R
        Me.txtQty.MaxValue = 0R
        Me.txtQty.MinValue = 0R
        Me.txtQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ShowSearchButton = False
        Me.txtQty.Size = New System.Drawing.Size(69, ctaxPer)
        Me.txtQty.SuppressNavigation = False
        Me.txtQty.TabIndex = cSRate5Per
        Me.txtQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(69, 20)
        Me.LabelDCS1.TabIndex = cSRate4
        Me.LabelDCS1.Text = "Quantity"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpFree
        '
        Me.tlpFree.ColumnCount = 1
        Me.tlpFree.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFree.Controls.Add(Me.txtFree, 0, 1)
        Me.tlpFree.Controls.Add(Me.LabelDCS24, 0, 0)
        Me.tlpFree.Location = New System.Drawing.Point(919, 1)
        Me.tlpFree.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpFree.Name = "tlpFree"
        Me.tlpFree.RowCount = 2
        Me.tlpFree.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFree.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFree.Size = New System.Drawing.Size(86, cStrOfferDetails)
        Me.tlpFree.TabIndex = 7
        '
        'txtFree
        '
        Me.txtFree.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DInt
        Me.txtFree.DecimalPlaces = 3
        Me.txtFree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFree.FocusBackColor = System.Drawing.Color.White
        Me.txtFree.FocusForeColor = System.Drawing.Color.Black
        Me.txtFree.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtFree.ForeColor = System.Drawing.Color.Silver
        Me.txtFree.InlineText = "Free Qty"
        Me.txtFree.IsNegativeAllowed = False
        Me.txtFree.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtFree.MaxLines = 0R
        Me.txtFree.MaxValue = 0R
        Me.txtFree.MinValue = 0R
        Me.txtFree.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFree.Name = "txtFree"
        Me.txtFree.ShowSearchButton = False
        Me.txtFree.Size = New System.Drawing.Size(80, ctaxPer)
        Me.txtFree.SuppressNavigation = False
        Me.txtFree.TabIndex = 8
        Me.txtFree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFree.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'LabelDCS24
        '
        Me.LabelDCS24.AutoSize = True
        Me.LabelDCS24.DisableRightButtonSwap = False
        Me.LabelDCS24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS24.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS24.Name = "LabelDCS24"
        Me.LabelDCS24.SecondaryText = Nothing
        Me.LabelDCS24.Size = New System.Drawing.Size(80, 20)
        Me.LabelDCS24.TabIndex = ctax
        Me.LabelDCS24.Text = "Free"
        Me.LabelDCS24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpRateDisc
        '
        Me.tlpRateDisc.ColumnCount = 1
        Me.tlpRateDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRateDisc.Controls.Add(Me.txtRateDiscPer, 0, 1)
        Me.tlpRateDisc.Controls.Add(Me.LabelDCS26, 0, 0)
        Me.tlpRateDisc.Location = New System.Drawing.Point(1, 53)
        Me.tlpRateDisc.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpRateDisc.Name = "tlpRateDisc"
        Me.tlpRateDisc.RowCount = 2
        Me.tlpRateDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRateDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRateDisc.Size = New System.Drawing.Size(72, cStrOfferDetails)
        Me.tlpRateDisc.TabIndex = 8
        '
        'txtRateDiscPer
        '
        Me.txtRateDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Currency
        Me.txtRateDiscPer.DecimalPlaces = 5
        Me.txtRateDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRateDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtRateDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtRateDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRateDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtRateDiscPer.InlineText = "% Rate Discount"
        Me.txtRateDiscPer.IsNegativeAllowed = False
        Me.txtRateDiscPer.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtRateDiscPer.MaxLength = 8
        Me.txtRateDiscPer.MaxLines = 0R
        Me.txtRateDiscPer.MaxValue = 900000R
        Me.txtRateDiscPer.MinValue = 0R
        Me.txtRateDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRateDiscPer.Name = "txtRateDiscPer"
        Me.txtRateDiscPer.ShowSearchButton = False
        Me.txtRateDiscPer.Size = New System.Drawing.Size(66, ctaxPer)
        Me.txtRateDiscPer.SuppressNavigation = False
        Me.txtRateDiscPer.TabIndex = 19
        Me.txtRateDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRateDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'LabelDCS26
        '
        Me.LabelDCS26.AutoSize = True
        Me.LabelDCS26.DisableRightButtonSwap = False
        Me.LabelDCS26.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS26.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS26.Name = "LabelDCS26"
        Me.LabelDCS26.SecondaryText = Nothing
        Me.LabelDCS26.Size = New System.Drawing.Size(66, 20)
        Me.LabelDCS26.TabIndex = cSGST
        Me.LabelDCS26.Text = "RateDisc%"
        Me.LabelDCS26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpItemDiscPer
        '
        Me.tlpItemDiscPer.ColumnCount = 1
        Me.tlpItemDiscPer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemDiscPer.Controls.Add(Me.txtItemDiscPer, 0, 1)
        Me.tlpItemDiscPer.Controls.Add(Me.lblItemDiscPer, 0, 0)
        Me.tlpItemDiscPer.Location = New System.Drawing.Point(75, 53)
        Me.tlpItemDiscPer.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpItemDiscPer.Name = "tlpItemDiscPer"
        Me.tlpItemDiscPer.RowCount = 2
        Me.tlpItemDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscPer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscPer.Size = New System.Drawing.Size(85, cStrOfferDetails)
        Me.tlpItemDiscPer.TabIndex = 9
        '
        'txtItemDiscPer
        '
        Me.txtItemDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Currency
        Me.txtItemDiscPer.DecimalPlaces = 5
        Me.txtItemDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscPer.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscPer.InlineText = "% Discount "
        Me.txtItemDiscPer.IsNegativeAllowed = False
        Me.txtItemDiscPer.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtItemDiscPer.MaxLength = 8
        Me.txtItemDiscPer.MaxLines = 0R
        Me.txtItemDiscPer.MaxValue = 900000R
        Me.txtItemDiscPer.MinValue = 0R
        Me.txtItemDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscPer.Name = "txtItemDiscPer"
        Me.txtItemDiscPer.ShowSearchButton = False
        Me.txtItemDiscPer.Size = New System.Drawing.Size(79, ctaxPer)
        Me.txtItemDiscPer.SuppressNavigation = False
        Me.txtItemDiscPer.TabIndex = 20
        Me.txtItemDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtItemDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'lblItemDiscPer
        '
        Me.lblItemDiscPer.AutoSize = True
        Me.lblItemDiscPer.DisableRightButtonSwap = False
        Me.lblItemDiscPer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItemDiscPer.Location = New System.Drawing.Point(3, 0)
        Me.lblItemDiscPer.Name = "lblItemDiscPer"
        Me.lblItemDiscPer.SecondaryText = Nothing
        Me.lblItemDiscPer.Size = New System.Drawing.Size(79, 20)
        Me.lblItemDiscPer.TabIndex = 53
        Me.lblItemDiscPer.Text = "Discount %"
        Me.lblItemDiscPer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpItemDiscAmt
        '
        Me.tlpItemDiscAmt.ColumnCount = 1
        Me.tlpItemDiscAmt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemDiscAmt.Controls.Add(Me.txtItemDiscAmount, 0, 1)
        Me.tlpItemDiscAmt.Controls.Add(Me.lblItemDiscAmount, 0, 0)
        Me.tlpItemDiscAmt.Location = New System.Drawing.Point(162, 53)
        Me.tlpItemDiscAmt.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpItemDiscAmt.Name = "tlpItemDiscAmt"
        Me.tlpItemDiscAmt.RowCount = 2
        Me.tlpItemDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscAmt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpItemDiscAmt.Size = New System.Drawing.Size(104, cStrOfferDetails)
        Me.tlpItemDiscAmt.TabIndex = 10
        '
        'txtItemDiscAmount
        '
        Me.txtItemDiscAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Currency
        Me.txtItemDiscAmount.DecimalPlaces = 5
        Me.txtItemDiscAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemDiscAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtItemDiscAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemDiscAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemDiscAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtItemDiscAmount.InlineText = "D Amount"
        Me.txtItemDiscAmount.IsNegativeAllowed = False
        Me.txtItemDiscAmount.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtItemDiscAmount.MaxLength = 8
        Me.txtItemDiscAmount.MaxLines = 0R
        Me.txtItemDiscAmount.MaxValue = 900000R
        Me.txtItemDiscAmount.MinValue = 0R
        Me.txtItemDiscAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemDiscAmount.Name = "txtItemDiscAmount"
        Me.txtItemDiscAmount.ShowSearchButton = False
        Me.txtItemDiscAmount.Size = New System.Drawing.Size(98, ctaxPer)
        Me.txtItemDiscAmount.SuppressNavigation = False
        Me.txtItemDiscAmount.TabIndex = cSRate2
        Me.txtItemDiscAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'lblItemDiscAmount
        '
        Me.lblItemDiscAmount.AutoSize = True
        Me.lblItemDiscAmount.DisableRightButtonSwap = False
        Me.lblItemDiscAmount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItemDiscAmount.Location = New System.Drawing.Point(3, 0)
        Me.lblItemDiscAmount.Name = "lblItemDiscAmount"
        Me.lblItemDiscAmount.SecondaryText = Nothing
        Me.lblItemDiscAmount.Size = New System.Drawing.Size(98, 20)
        Me.lblItemDiscAmount.TabIndex = 77
        Me.lblItemDiscAmount.Text = "Discount Amount"
        Me.lblItemDiscAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlpSrate1
        '
        Me.tlpSrate1.ColumnCount = 2
        Me.tlpSrate1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.tlpSrate1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSrate1.Controls.Add(Me.txtSrate1, 1, 1)
        Me.tlpSrate1.Controls.Add(Me.lblSRate1, 0, 0)
        Me.tlpSrate1.Controls.Add(Me.txtSrate1Per, 0, 1)
        Me.tlpSrate1.Location = New System.Drawing.Point(268, 53)
        Me.tlpSrate1.Margin = New System.Windows.Forms.Padding(1)
        Me.tlpSrate1.Name = "tlpSrate1"
        Me.tlpSrate1.RowCount = 2
        Me.tlpSrate1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSrate1.Size = New System.Drawing.Size(87, cStrOfferDetails)
        Me.tlpSrate1.TabIndex = 11
        '
        'txtSrate1
        '
        Me.txtSrate1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Currency
        Me.txtSrate1.DecimalPlaces = 5
        Me.txtSrate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate1.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate1.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate1.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate1.InlineText = "S Rate 1"
        Me.txtSrate1.IsNegativeAllowed = False
        Me.txtSrate1.Location = New System.Drawing.Point(cCCessPer, cSRate3)
        Me.txtSrate1.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtSrate1.MaxLength = 8
        Me.txtSrate1.MaxLines = 0R
        Me.txtSrate1.MaxValue = 900000R
        Me.txtSrate1.MinValue = 0R
        Me.txtSrate1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSrate1.Name = "txtSrate1"
        Me.txtSrate1.ShowSearchButton = False
        Me.txtSrate1.Size = New System.Drawing.Size(cCoolie, ctaxPer)
        Me.txtSrate1.SuppressNavigation = False
        Me.txtSrate1.TabIndex = 10
        Me.txtSrate1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Amount
        '
        'lblSRate1
        '
        Me.lblSRate1.AutoSize = True
        Me.tlpSrate1.SetColumnSpan(Me.lblSRate1, 2)
        Me.lblSRate1.DisableRightButtonSwap = False
        Me.lblSRate1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate1.Location = New System.Drawing.Point(3, 0)
        Me.lblSRate1.Name = "lblSRate1"
        Me.lblSRate1.SecondaryText = Nothing
        Me.lblSRate1.Size = New System.Drawing.Size(81, 20)
        Me.lblSRate1.TabIndex = 0
        Me.lblSRate1.Text = "SRate1"
        Me.lblSRate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSrate1Per
        '
        Me.txtSrate1Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Currency
        Me.txtSrate1Per.DecimalPlaces = 5
        Me.txtSrate1Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrate1Per.FocusBackColor = System.Drawing.Color.White
        Me.txtSrate1Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtSrate1Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSrate1Per.ForeColor = System.Drawing.Color.Silver
        Me.txtSrate1Per.InlineText = "%"
        Me.txtSrate1Per.Location = New System.Drawing.Point(3, cSRate3)
        Me.txtSrate1Per.IsNegativeAllowed = False
        Me.txtSrate1Per.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
    End Sub
End Class
