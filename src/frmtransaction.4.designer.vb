Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtransaction))
        Me.tlpOtherExpense.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpOtherExpense.Size = New System.Drawing.Size(106, CSrate1)
        Me.tlpOtherExpense.TabIndex = 4
        '
        'txtOtherExpense
        '
        Me.txtOtherExpense.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DatatypeDecimal
        Me.txtOtherExpense.DecimalPlaces = 4
        Me.txtOtherExpense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOtherExpense.FocusBackColor = System.Drawing.Color.White
        Me.txtOtherExpense.FocusForeColor = System.Drawing.Color.Black
        Me.txtOtherExpense.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOtherExpense.ForeColor = System.Drawing.Color.Silver
        Me.txtOtherExpense.InlineText = "Other Expense"
        Me.txtOtherExpense.IsNegativeAllowed = False
        Me.txtOtherExpense.Location = New System.Drawing.Point(3, 20)
        Me.txtOtherExpense.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtOtherExpense.MaxLength = 15
        Me.txtOtherExpense.MaxLines = 0R
        Me.txtOtherExpense.MaxValue = 0R
        Me.txtOtherExpense.MinValue = 0R
        Me.txtOtherExpense.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOtherExpense.Name = "txtOtherExpense"
        Me.txtOtherExpense.ShowSearchButton = False
        Me.txtOtherExpense.Size = New System.Drawing.Size(100, cCCessPer)
        Me.txtOtherExpense.SuppressNavigation = False
        Me.txtOtherExpense.TabIndex = cStrOfferDetails
        Me.txtOtherExpense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOtherExpense.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TextFormat2DecimalPlaces
        '
        'lblOtherexpense
        '
        Me.lblOtherexpense.AutoSize = True
        Me.lblOtherexpense.DisableRightButtonSwap = False
        Me.lblOtherexpense.Location = New System.Drawing.Point(3, 0)
        Me.lblOtherexpense.Name = "lblOtherexpense"
        Me.lblOtherexpense.SecondaryText = Nothing
        Me.lblOtherexpense.Size = New System.Drawing.Size(72, 18)
        Me.lblOtherexpense.TabIndex = cStrOfferDetails
        Me.lblOtherexpense.Text = "Other Expense"
        '
        'tlpCashDiscount
        '
        Me.tlpCashDiscount.ColumnCount = 1
        Me.tlpCashDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCashDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpCashDiscount.Controls.Add(Me.txtCashDiscount, 0, 1)
        Me.tlpCashDiscount.Controls.Add(Me.lblcashDiscount, 0, 0)
        Me.tlpCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCashDiscount.Location = New System.Drawing.Point(670, 0)
        Me.tlpCashDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCashDiscount.Name = "tlpCashDiscount"
        Me.tlpCashDiscount.RowCount = 2
        Me.tlpCashDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.42553!))
        Me.tlpCashDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.57447!))
        Me.tlpCashDiscount.Size = New System.Drawing.Size(108, CSrate1)
        Me.tlpCashDiscount.TabIndex = 5
        '
        'txtCashDiscount
        '
        Me.txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DatatypeDecimal
        Me.txtCashDiscount.DecimalPlaces = 4
        Me.txtCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtCashDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCashDiscount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCashDiscount.ForeColor = System.Drawing.Color.Silver
        Me.txtCashDiscount.InlineText = "Cash Discount"
        Me.txtCashDiscount.IsNegativeAllowed = False
        Me.txtCashDiscount.Location = New System.Drawing.Point(3, 21)
        Me.txtCashDiscount.MaxLength = 15
        Me.txtCashDiscount.MaxLines = 0R
        Me.txtCashDiscount.MaxValue = 0R
        Me.txtCashDiscount.MinValue = 0R
        Me.txtCashDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCashDiscount.Name = "txtCashDiscount"
        Me.txtCashDiscount.ShowSearchButton = False
        Me.txtCashDiscount.Size = New System.Drawing.Size(102, cCCessPer)
        Me.txtCashDiscount.SuppressNavigation = False
        Me.txtCashDiscount.TabIndex = CCategoryID
        Me.txtCashDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TextFormat2DecimalPlaces
        '
        'lblcashDiscount
        '
        Me.lblcashDiscount.AutoSize = True
        Me.lblcashDiscount.DisableRightButtonSwap = False
        Me.lblcashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblcashDiscount.Location = New System.Drawing.Point(3, 0)
        Me.lblcashDiscount.Name = "lblcashDiscount"
        Me.lblcashDiscount.SecondaryText = Nothing
        Me.lblcashDiscount.Size = New System.Drawing.Size(102, 18)
        Me.lblcashDiscount.TabIndex = cCostValue
        Me.lblcashDiscount.Text = "Cash Discount"
        '
        'tlpGiftVoucher
        '
        Me.tlpGiftVoucher.ColumnCount = 1
        Me.tlpGiftVoucher.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGiftVoucher.Controls.Add(Me.txtGvDiscount, 0, 1)
        Me.tlpGiftVoucher.Controls.Add(Me.txtGiftVoucherNo, 0, 0)
        Me.tlpGiftVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGiftVoucher.Location = New System.Drawing.Point(3, 50)
        Me.tlpGiftVoucher.Name = "tlpGiftVoucher"
        Me.tlpGiftVoucher.RowCount = 2
        Me.tlpGiftVoucher.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpGiftVoucher.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tlpGiftVoucher.Size = New System.Drawing.Size(108, 0)
        Me.tlpGiftVoucher.TabIndex = 7
        '
        'txtGvDiscount
        '
        Me.txtGvDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtGvDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGvDiscount.DisableRightButtonSwap = False
        Me.txtGvDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGvDiscount.Location = New System.Drawing.Point(3, cGrossValueAfterRateDiscount)
        Me.txtGvDiscount.Margin = New System.Windows.Forms.Padding(3)
        Me.txtGvDiscount.Name = "txtGvDiscount"
        Me.txtGvDiscount.SecondaryText = Nothing
        Me.txtGvDiscount.Size = New System.Drawing.Size(102, 9)
        Me.txtGvDiscount.TabIndex = 3
        Me.txtGvDiscount.Text = "0000"
        Me.txtGvDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGiftVoucherNo
        '
        Me.txtGiftVoucherNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DatatypeString
        Me.txtGiftVoucherNo.DecimalPlaces = 0
        Me.txtGiftVoucherNo.FocusBackColor = System.Drawing.Color.White
        Me.txtGiftVoucherNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtGiftVoucherNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGiftVoucherNo.ForeColor = System.Drawing.Color.Silver
        Me.txtGiftVoucherNo.InlineText = "Gift Voucher No"
        Me.txtGiftVoucherNo.IsNegativeAllowed = False
        Me.txtGiftVoucherNo.Location = New System.Drawing.Point(3, 3)
        Me.txtGiftVoucherNo.MaxLines = 0R
        Me.txtGiftVoucherNo.MaxValue = 0R
        Me.txtGiftVoucherNo.MinValue = 0R
        Me.txtGiftVoucherNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftVoucherNo.Name = "txtGiftVoucherNo"
        Me.txtGiftVoucherNo.ShowSearchButton = False
        Me.txtGiftVoucherNo.Size = New System.Drawing.Size(102, cCCessPer)
        Me.txtGiftVoucherNo.SuppressNavigation = False
        Me.txtGiftVoucherNo.TabIndex = 2
        Me.txtGiftVoucherNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TextFormat2DecimalPlaces
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 3
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpButtons.Controls.Add(Me.btnSave, 0, 0)
        Me.tlpButtons.Controls.Add(Me.btnHold, 0, 0)
        Me.tlpButtons.Controls.Add(Me.btnPrint, 0, 0)
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpButtons.Location = New System.Drawing.Point(783, 522)
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.RowCount = 1
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Size = New System.Drawing.Size(235, COldItem)
        Me.tlpButtons.TabIndex = 99
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(159, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(73, cCoolie)
        Me.btnSave.TabIndex = cCostRate
        Me.btnSave.Text = "Save F5"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnHold
        '
        Me.btnHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHold.FlatAppearance.BorderSize = 0
        Me.btnHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHold.Image = My.Resources.Resources.hold21
        Me.btnHold.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHold.Location = New System.Drawing.Point(81, 3)
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Size = New System.Drawing.Size(72, cCoolie)
        Me.btnHold.TabIndex = cStrOfferDetails
        Me.btnHold.Text = "Hold"
        Me.btnHold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHold.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = My.Resources.Resources.print21
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(3, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(72, cCoolie)
        Me.btnPrint.TabIndex = cBlnOfferItem
        Me.btnPrint.Text = "Print F6"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtpartyAddress
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtpartyAddress, 2)
        Me.txtpartyAddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DatatypeString
        Me.txtpartyAddress.DecimalPlaces = 0
        Me.txtpartyAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartyAddress.FocusBackColor = System.Drawing.Color.White
        Me.txtpartyAddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtpartyAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtpartyAddress.ForeColor = System.Drawing.Color.Silver
        Me.txtpartyAddress.InlineText = "Enter Party Address Here"
        Me.txtpartyAddress.IsNegativeAllowed = False
        Me.txtpartyAddress.Location = New System.Drawing.Point(2, COldItem)
        Me.txtpartyAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.txtpartyAddress.MaxLength = 500
        Me.txtpartyAddress.MaxLines = 0R
        Me.txtpartyAddress.MaxValue = 0R
        Me.txtpartyAddress.MinValue = 0R
        Me.txtpartyAddress.Multiline = True
        Me.txtpartyAddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpartyAddress.Name = "txtpartyAddress"
        Me.txtpartyAddress.ShowSearchButton = False
        Me.txtpartyAddress.Size = New System.Drawing.Size(537, 64)
        Me.txtpartyAddress.SuppressNavigation = False
        Me.txtpartyAddress.TabIndex = 3
        Me.txtpartyAddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TextFormat2DecimalPlaces
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.Location = New System.Drawing.Point(3, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Billing Address"
        '
        'btnmyreport
        '
        Me.btnmyreport.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnmyreport, 2)
        Me.btnmyreport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnmyreport.FlatAppearance.BorderSize = 0
        Me.btnmyreport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmyreport.Image = My.Resources.Resources.counter_NW
        Me.btnmyreport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmyreport.Location = New System.Drawing.Point(3, 192)
        Me.btnmyreport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnmyreport.Name = "btnmyreport"
        Me.btnmyreport.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnmyreport.TabIndex = 20
        Me.btnmyreport.Text = "Counter Closing"
        Me.btnmyreport.UseVisualStyleBackColor = False
        '
        'btnLandingCost
        '
        Me.btnLandingCost.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnLandingCost, 2)
        Me.btnLandingCost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLandingCost.FlatAppearance.BorderSize = 0
        Me.btnLandingCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLandingCost.Image = My.Resources.Resources.extracharge_NW
        Me.btnLandingCost.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLandingCost.Location = New System.Drawing.Point(3, 230)
        Me.btnLandingCost.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnLandingCost.Name = "btnLandingCost"
        Me.btnLandingCost.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnLandingCost.TabIndex = 21
        Me.btnLandingCost.Text = "Landing Cost"
        Me.btnLandingCost.UseVisualStyleBackColor = False
        '
        'btnExtra
        '
        Me.btnExtra.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnExtra, 2)
        Me.btnExtra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExtra.FlatAppearance.BorderSize = 0
        Me.btnExtra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtra.Image = My.Resources.Resources.network_NW
        Me.btnExtra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExtra.Location = New System.Drawing.Point(3, 154)
        Me.btnExtra.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExtra.Name = "btnExtra"
        Me.btnExtra.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnExtra.TabIndex = 18
        Me.btnExtra.TabStop = False
        Me.btnExtra.Text = "Extra Shipping Details"
        Me.btnExtra.UseVisualStyleBackColor = False
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnExcel, 2)
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExcel.FlatAppearance.BorderSize = 0
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = My.Resources.Resources.excel_NW
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(3, 573)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(345, cFloodCessPer)
        Me.btnExcel.TabIndex = 4
        Me.btnExcel.TabStop = False
        Me.btnExcel.Text = "Export To Excel"
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnEdit, 2)
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit_NW
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEdit.Location = New System.Drawing.Point(3, 117)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(345, cFloodCessPer)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.TabStop = False
        Me.btnEdit.Text = "Edit Window"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnPrintSettings
        '
        Me.btnPrintSettings.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnPrintSettings, 2)
        Me.btnPrintSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrintSettings.FlatAppearance.BorderSize = 0
        Me.btnPrintSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintSettings.Image = CType(resources.GetObject("btnPrintSettings.Image"), System.Drawing.Image)
        Me.btnPrintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSettings.Location = New System.Drawing.Point(3, 79)
        Me.btnPrintSettings.Name = "btnPrintSettings"
        Me.btnPrintSettings.Size = New System.Drawing.Size(345, cFloodCessPer)
        Me.btnPrintSettings.TabIndex = 3
        Me.btnPrintSettings.TabStop = False
        Me.btnPrintSettings.Text = "Print Settings"
        Me.btnPrintSettings.UseVisualStyleBackColor = False
        '
        'btnSMS
        '
        Me.btnSMS.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnSMS, 2)
        Me.btnSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSMS.FlatAppearance.BorderSize = 0
        Me.btnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS.Image = My.Resources.Resources.sms_NW
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.Location = New System.Drawing.Point(3, 344)
        Me.btnSMS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnSMS.TabIndex = 12
        Me.btnSMS.TabStop = False
        Me.btnSMS.Text = "Send SMS"
        Me.btnSMS.UseVisualStyleBackColor = False
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnEmail, 2)
        Me.btnEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEmail.FlatAppearance.BorderSize = 0
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Image = My.Resources.Resources.email_NW
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmail.Location = New System.Drawing.Point(3, 382)
        Me.btnEmail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnEmail.TabIndex = 11
        Me.btnEmail.TabStop = False
        Me.btnEmail.Text = "Send Email"
        Me.btnEmail.UseVisualStyleBackColor = False
        '
        'btnWhatsApp
        '
        Me.btnWhatsApp.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnWhatsApp, 2)
        Me.btnWhatsApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWhatsApp.FlatAppearance.BorderSize = 0
        Me.btnWhatsApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWhatsApp.Image = My.Resources.Resources.whatsapp_NW
        Me.btnWhatsApp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWhatsApp.Location = New System.Drawing.Point(3, 420)
        Me.btnWhatsApp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnWhatsApp.Name = "btnWhatsApp"
        Me.btnWhatsApp.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnWhatsApp.TabIndex = 9
        Me.btnWhatsApp.TabStop = False
        Me.btnWhatsApp.Text = "Send Wahstaapp"
        Me.btnWhatsApp.UseVisualStyleBackColor = False
        '
        'btngrid
        '
        Me.btngrid.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btngrid, 2)
        Me.btngrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btngrid.FlatAppearance.BorderSize = 0
        Me.btngrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngrid.Image = My.Resources.Resources.window_NW
        Me.btngrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngrid.Location = New System.Drawing.Point(3, 458)
        Me.btngrid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btngrid.Name = "btngrid"
        Me.btngrid.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btngrid.TabIndex = 10
        Me.btngrid.TabStop = False
        Me.btngrid.Text = "Show calculation Grid"
        Me.btngrid.UseVisualStyleBackColor = False
        '
        'btnOffer
        '
        Me.btnOffer.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnOffer, 2)
        Me.btnOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOffer.FlatAppearance.BorderSize = 0
        Me.btnOffer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOffer.Image = My.Resources.Resources.offer_NW
        Me.btnOffer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOffer.Location = New System.Drawing.Point(3, 610)
        Me.btnOffer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOffer.Name = "btnOffer"
        Me.btnOffer.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnOffer.TabIndex = 14
        Me.btnOffer.TabStop = False
        Me.btnOffer.Text = "Apply Offer (ctrl + Zero)"
        Me.btnOffer.UseVisualStyleBackColor = False
        '
        'panelsearch
        '
        Me.panelsearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelsearch.Controls.Add(Me.tlpitem)
        Me.panelsearch.Location = New System.Drawing.Point(87, 300)
        Me.panelsearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelsearch.Name = "panelsearch"
        Me.panelsearch.Size = New System.Drawing.Size(868, 328)
        Me.panelsearch.TabIndex = 2
        Me.panelsearch.Visible = False
        '
        'tlpitem
        '
        Me.tlpitem.ColumnCount = 8
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpitem.Controls.Add(Me.dgvSubMenu, 0, 2)
        Me.tlpitem.Controls.Add(Me.Label3, 0, 3)
        Me.tlpitem.Controls.Add(Me.btnBatchCreate, 6, 0)
        Me.tlpitem.Controls.Add(Me.btnItemEdit, 4, 0)
        Me.tlpitem.Controls.Add(Me.btnNew, 3, 0)
        Me.tlpitem.Controls.Add(Me.btnView, 5, 0)
        Me.tlpitem.Controls.Add(Me.lblSelected, 1, 0)
        Me.tlpitem.Controls.Add(Me.cboSearchType, 0, 1)
        Me.tlpitem.Controls.Add(Me.BTNrEFRESHsUBWINDOW, 2, 0)
        Me.tlpitem.Controls.Add(Me.btnPrintbarCode, 7, 0)
        Me.tlpitem.Controls.Add(Me.tlpQOH, 1, 1)
        Me.tlpitem.Controls.Add(Me.lblVirtuaSearch, 0, 0)
        Me.tlpitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpitem.Location = New System.Drawing.Point(0, 0)
        Me.tlpitem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlpitem.Name = "tlpitem"
        Me.tlpitem.RowCount = 5
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpitem.Size = New System.Drawing.Size(864, 324)
        Me.tlpitem.TabIndex = 2
        '
        'dgvSubMenu
        '
        Me.dgvSubMenu.AllowUserToAddRows = False
        Me.dgvSubMenu.AllowUserToDeleteRows = False
        Me.dgvSubMenu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSubMenu.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgvSubMenu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpitem.SetColumnSpan(Me.dgvSubMenu, 8)
        Me.dgvSubMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSubMenu.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSubMenu.Location = New System.Drawing.Point(3, 57)
        Me.dgvSubMenu.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvSubMenu.Name = "dgvSubMenu"
        Me.dgvSubMenu.Size = New System.Drawing.Size(858, 226)
        Me.dgvSubMenu.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tlpitem.SetColumnSpan(Me.Label3, 8)
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(858, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Tag = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Me.Label3.Text = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBatchCreate
        '
        Me.btnBatchCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCreate.FlatAppearance.BorderSize = 0
        Me.btnBatchCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCreate.Image = My.Resources.Resources.barcode
        Me.btnBatchCreate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBatchCreate.Location = New System.Drawing.Point(727, 3)
        Me.btnBatchCreate.Name = "btnBatchCreate"
        Me.tlpitem.SetRowSpan(Me.btnBatchCreate, 2)
        Me.btnBatchCreate.Size = New System.Drawing.Size(64, CSrate3)
        Me.btnBatchCreate.TabIndex = 7
        Me.btnBatchCreate.Text = "Batch"
        Me.btnBatchCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatchCreate.UseVisualStyleBackColor = True
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemEdit.FlatAppearance.BorderSize = 0
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemEdit.Image = My.Resources.Resources.edit21
        Me.btnItemEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnItemEdit.Location = New System.Drawing.Point(587, 2)
        Me.btnItemEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.tlpitem.SetRowSpan(Me.btnItemEdit, 2)
        Me.btnItemEdit.Size = New System.Drawing.Size(64, 51)
        Me.btnItemEdit.TabIndex = 4
        Me.btnItemEdit.Text = "Edit"
        Me.btnItemEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnItemEdit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new21
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(517, 2)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnNew.Name = "btnNew"
        Me.tlpitem.SetRowSpan(Me.btnNew, 2)
        Me.btnNew.Size = New System.Drawing.Size(64, 51)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnView.FlatAppearance.BorderSize = 0
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Image = My.Resources.Resources.analysis1
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnView.Location = New System.Drawing.Point(657, 2)
        Me.btnView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnView.Name = "btnView"
        Me.tlpitem.SetRowSpan(Me.btnView, 2)
        Me.btnView.Size = New System.Drawing.Size(64, 51)
        Me.btnView.TabIndex = 9
        Me.btnView.Text = "Analysis"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnView.UseVisualStyleBackColor = True
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.BackColor = System.Drawing.Color.DimGray
        Me.lblSelected.DisableRightButtonSwap = False
        Me.lblSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelected.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.ForeColor = System.Drawing.Color.Snow
        Me.lblSelected.Location = New System.Drawing.Point(188, 0)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.SecondaryText = Nothing
        Me.lblSelected.Size = New System.Drawing.Size(253, cPrate)
        Me.lblSelected.TabIndex = 1
        Me.lblSelected.Text = "[]"
        Me.lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboSearchType
        '
        Me.cboSearchType.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(3, cNonTaxable)
        Me.cboSearchType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(179, cNonTaxable)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 10
        '
        'BTNrEFRESHsUBWINDOW
        '
        Me.BTNrEFRESHsUBWINDOW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BTNrEFRESHsUBWINDOW.FlatAppearance.BorderSize = 0
        Me.BTNrEFRESHsUBWINDOW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTNrEFRESHsUBWINDOW.Image = My.Resources.Resources.refresh_NW
        Me.BTNrEFRESHsUBWINDOW.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTNrEFRESHsUBWINDOW.Location = New System.Drawing.Point(447, 2)
        Me.BTNrEFRESHsUBWINDOW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BTNrEFRESHsUBWINDOW.Name = "BTNrEFRESHsUBWINDOW"
        Me.tlpitem.SetRowSpan(Me.BTNrEFRESHsUBWINDOW, 2)
        Me.BTNrEFRESHsUBWINDOW.Size = New System.Drawing.Size(64, 51)
        Me.BTNrEFRESHsUBWINDOW.TabIndex = 12
        Me.BTNrEFRESHsUBWINDOW.Text = "Refresh"
        Me.BTNrEFRESHsUBWINDOW.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTNrEFRESHsUBWINDOW.UseVisualStyleBackColor = True
        '
        'btnPrintbarCode
        '
        Me.btnPrintbarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrintbarCode.FlatAppearance.BorderSize = 0
        Me.btnPrintbarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintbarCode.Image = My.Resources.Resources.print_setting_NW
        Me.btnPrintbarCode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrintbarCode.Location = New System.Drawing.Point(797, 3)
        Me.btnPrintbarCode.Name = "btnPrintbarCode"
        Me.tlpitem.SetRowSpan(Me.btnPrintbarCode, 2)
        Me.btnPrintbarCode.Size = New System.Drawing.Size(64, CSrate3)
        Me.btnPrintbarCode.TabIndex = 13
        Me.btnPrintbarCode.Text = "Print"
        Me.btnPrintbarCode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrintbarCode.UseVisualStyleBackColor = True
        '
        'tlpQOH
        '
        Me.tlpQOH.ColumnCount = 4
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQOH.Controls.Add(Me.LabelDCS27, 1, 0)
        Me.tlpQOH.Controls.Add(Me.lblQty, 2, 0)
        Me.tlpQOH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpQOH.Location = New System.Drawing.Point(188, cCCessPer)
        Me.tlpQOH.Name = "tlpQOH"
        Me.tlpQOH.RowCount = 1
        Me.tlpQOH.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQOH.Size = New System.Drawing.Size(253, 22)
        Me.tlpQOH.TabIndex = 15
        '
        'LabelDCS27
        '
        Me.LabelDCS27.AutoSize = True
        Me.LabelDCS27.DisableRightButtonSwap = False
        Me.LabelDCS27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS27.Location = New System.Drawing.Point(cFloodCessPer, 0)
        Me.LabelDCS27.Name = "LabelDCS27"
        Me.LabelDCS27.SecondaryText = Nothing
        Me.LabelDCS27.Size = New System.Drawing.Size(99, 22)
        Me.LabelDCS27.TabIndex = 0
        Me.LabelDCS27.Text = "Qty On Hand"
        Me.LabelDCS27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.BackColor = System.Drawing.Color.Gray
        Me.lblQty.DisableRightButtonSwap = False
        Me.lblQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQty.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblQty.Location = New System.Drawing.Point(137, 0)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.SecondaryText = Nothing
        Me.lblQty.Size = New System.Drawing.Size(83, 22)
        Me.lblQty.TabIndex = 1
        Me.lblQty.Text = "00.000"
        Me.lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVirtuaSearch
        '
        Me.lblVirtuaSearch.AutoSize = True
        Me.lblVirtuaSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVirtuaSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirtuaSearch.ForeColor = System.Drawing.Color.Pink
        Me.lblVirtuaSearch.Location = New System.Drawing.Point(3, 0)
        Me.lblVirtuaSearch.Name = "lblVirtuaSearch"
        Me.lblVirtuaSearch.Size = New System.Drawing.Size(179, cPrate)
        Me.lblVirtuaSearch.TabIndex = 14
        Me.lblVirtuaSearch.Text = "Virtua Search 2.0"
        '
        'panelPrintSettings
        '
        Me.panelPrintSettings.Controls.Add(Me.tlpPrint)
        Me.panelPrintSettings.Location = New System.Drawing.Point(198, -26)
        Me.panelPrintSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelPrintSettings.Name = "panelPrintSettings"
        Me.panelPrintSettings.Size = New System.Drawing.Size(297, 196)
        Me.panelPrintSettings.TabIndex = 4
        '
        'tlpPrint
        '
        Me.tlpPrint.ColumnCount = 2
        Me.tlpPrint.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.33773!))
        Me.tlpPrint.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.66227!))
        Me.tlpPrint.Controls.Add(Me.LabelDCS6, 0, 1)
        Me.tlpPrint.Controls.Add(Me.cmbPrintScheme1, 0, 2)
        Me.tlpPrint.Controls.Add(Me.LabelDCS7, 0, 3)
        Me.tlpPrint.Controls.Add(Me.cmbPrintScheme2, 0, 4)
        Me.tlpPrint.Controls.Add(Me.btnTestPrint1, 1, 2)
        Me.tlpPrint.Controls.Add(Me.btnTestPrint2, 1, 4)
        Me.tlpPrint.Controls.Add(Me.lblPrintSettings, 0, 0)
        Me.tlpPrint.Controls.Add(Me.btnCloseprintSettings, 1, 5)
        Me.tlpPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrint.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlpPrint.Name = "tlpPrint"
        Me.tlpPrint.RowCount = 6
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.83929!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.19643!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.73214!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.30357!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPrint.Size = New System.Drawing.Size(297, 196)
        Me.tlpPrint.TabIndex = 0
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(3, cCoolie)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(196, cCGST)
        Me.LabelDCS6.TabIndex = 0
        Me.LabelDCS6.Text = "Print Scheme 1"
        '
        'cmbPrintScheme1
        '
        Me.cmbPrintScheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrintScheme1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintScheme1.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrintScheme1.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrintScheme1.FormattingEnabled = True
        Me.cmbPrintScheme1.Location = New System.Drawing.Point(3, 61)
        Me.cmbPrintScheme1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPrintScheme1.Name = "cmbPrintScheme1"
        Me.cmbPrintScheme1.Size = New System.Drawing.Size(196, cNonTaxable)
        Me.cmbPrintScheme1.StrictItemSelect = False
        Me.cmbPrintScheme1.SuppressNavigation = False
        Me.cmbPrintScheme1.TabIndex = 1
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 102)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(196, cCGST)
        Me.LabelDCS7.TabIndex = 2
        Me.LabelDCS7.Text = "Print Scheme 2"
        Me.LabelDCS7.Visible = False
        '
        'cmbPrintScheme2
        '
        Me.cmbPrintScheme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrintScheme2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintScheme2.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrintScheme2.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrintScheme2.FormattingEnabled = True
        Me.cmbPrintScheme2.Location = New System.Drawing.Point(3, 127)
        Me.cmbPrintScheme2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPrintScheme2.Name = "cmbPrintScheme2"
        Me.cmbPrintScheme2.Size = New System.Drawing.Size(196, cNonTaxable)
        Me.cmbPrintScheme2.StrictItemSelect = False
        Me.cmbPrintScheme2.SuppressNavigation = False
        Me.cmbPrintScheme2.TabIndex = 3
        '
        'btnTestPrint1
        '
        Me.btnTestPrint1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint1.Location = New System.Drawing.Point(205, 61)
        Me.btnTestPrint1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnTestPrint1.Name = "btnTestPrint1"
        Me.btnTestPrint1.Size = New System.Drawing.Size(89, cFloodCessAmt)
        Me.btnTestPrint1.TabIndex = 4
        Me.btnTestPrint1.Text = "Test Print"
        Me.btnTestPrint1.UseVisualStyleBackColor = True
        '
        'btnTestPrint2
        '
        Me.btnTestPrint2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint2.Location = New System.Drawing.Point(205, 127)
        Me.btnTestPrint2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnTestPrint2.Name = "btnTestPrint2"
        Me.btnTestPrint2.Size = New System.Drawing.Size(89, cFloodCessPer)
        Me.btnTestPrint2.TabIndex = 5
        Me.btnTestPrint2.Text = "Test Print"
        Me.btnTestPrint2.UseVisualStyleBackColor = True
        '
        'lblPrintSettings
        '
        Me.lblPrintSettings.BackColor = System.Drawing.Color.Black
        Me.tlpPrint.SetColumnSpan(Me.lblPrintSettings, 2)
        Me.lblPrintSettings.DisableRightButtonSwap = False
        Me.lblPrintSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrintSettings.ForeColor = System.Drawing.Color.White
        Me.lblPrintSettings.Location = New System.Drawing.Point(3, 0)
        Me.lblPrintSettings.Name = "lblPrintSettings"
        Me.lblPrintSettings.SecondaryText = Nothing
        Me.lblPrintSettings.Size = New System.Drawing.Size(291, 19)
        Me.lblPrintSettings.TabIndex = 6
        Me.lblPrintSettings.Text = "Print Settings"
        '
        'btnCloseprintSettings
        '
        Me.btnCloseprintSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseprintSettings.Image = My.Resources.Resources.close_NW
        Me.btnCloseprintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseprintSettings.Location = New System.Drawing.Point(205, 163)
        Me.btnCloseprintSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCloseprintSettings.Name = "btnCloseprintSettings"
        Me.btnCloseprintSettings.Size = New System.Drawing.Size(89, cCCompCessQty)
        Me.btnCloseprintSettings.TabIndex = 9
        Me.btnCloseprintSettings.Text = "Close "
        Me.btnCloseprintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseprintSettings.UseVisualStyleBackColor = True
        '
        'batchDisplay
        '
        Me.batchDisplay.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.batchDisplay.ColumnCount = 2
        Me.batchDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.batchDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 265.0!))
        Me.batchDisplay.Controls.Add(Me.DGVBatch, 0, 1)
        Me.batchDisplay.Controls.Add(Me.LabelDCS9, 0, 0)
        Me.batchDisplay.Controls.Add(Me.lblclose, 1, 0)
        Me.batchDisplay.Location = New System.Drawing.Point(50, 300)
        Me.batchDisplay.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.batchDisplay.Name = "batchDisplay"
        Me.batchDisplay.RowCount = 3
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.batchDisplay.Size = New System.Drawing.Size(674, 317)
        Me.batchDisplay.TabIndex = 7
        Me.batchDisplay.Visible = False
        '
        'DGVBatch
        '
        Me.DGVBatch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.batchDisplay.SetColumnSpan(Me.DGVBatch, 2)
        Me.DGVBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBatch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    End Sub

End Class
