Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'txtGiftVoucherDiscountPer
        '
        Me.txtGiftVoucherDiscountPer.IsNegativeAllowed = False
        Me.txtGiftVoucherDiscountPer.Location = New System.Drawing.Point(520, 21)
        Me.txtGiftVoucherDiscountPer.MaxLines = 0.0R
        Me.txtGiftVoucherDiscountPer.MaxValue = 0R
        Me.txtGiftVoucherDiscountPer.MinValue = 0R
        Me.txtGiftVoucherDiscountPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftVoucherDiscountPer.Name = "txtGiftVoucherDiscountPer"
        Me.txtGiftVoucherDiscountPer.ShowSearchButton = False
        Me.txtGiftVoucherDiscountPer.Size = New System.Drawing.Size(3, 30)
        Me.txtGiftVoucherDiscountPer.SuppressNavigation = False
        Me.txtGiftVoucherDiscountPer.TabIndex = 55
        Me.txtGiftVoucherDiscountPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        Me.txtGiftVoucherDiscountPer.Visible = False
        '
        'LabelDCS54
        '
        Me.LabelDCS54.AutoSize = True
        Me.LabelDCS54.DisableRightButtonSwap = False
        Me.LabelDCS54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS54.Location = New System.Drawing.Point(186, 0)
        Me.LabelDCS54.Name = "LabelDCS54"
        Me.LabelDCS54.SecondaryText = Nothing
        Me.LabelDCS54.Size = New System.Drawing.Size(166, 18)
        Me.LabelDCS54.TabIndex = 50
        Me.LabelDCS54.Text = "Eligibility Buy Amt"
        Me.LabelDCS54.Visible = False
        '
        'LabelDCS55
        '
        Me.LabelDCS55.AutoSize = True
        Me.LabelDCS55.DisableRightButtonSwap = False
        Me.LabelDCS55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS55.Location = New System.Drawing.Point(358, 0)
        Me.LabelDCS55.Name = "LabelDCS55"
        Me.LabelDCS55.SecondaryText = Nothing
        Me.LabelDCS55.Size = New System.Drawing.Size(156, 18)
        Me.LabelDCS55.TabIndex = 52
        Me.LabelDCS55.Text = "Discount Amount"
        Me.LabelDCS55.Visible = False
        '
        'LabelDCS56
        '
        Me.LabelDCS56.AutoSize = True
        Me.LabelDCS56.DisableRightButtonSwap = False
        Me.LabelDCS56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS56.Location = New System.Drawing.Point(520, 0)
        Me.LabelDCS56.Name = "LabelDCS56"
        Me.LabelDCS56.SecondaryText = Nothing
        Me.LabelDCS56.Size = New System.Drawing.Size(3, 18)
        Me.LabelDCS56.TabIndex = 54
        Me.LabelDCS56.Text = "Discount Per"
        Me.LabelDCS56.Visible = False
        '
        'LabelDCS53
        '
        Me.LabelDCS53.AutoSize = True
        Me.LabelDCS53.DisableRightButtonSwap = False
        Me.LabelDCS53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS53.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS53.Name = "LabelDCS53"
        Me.LabelDCS53.SecondaryText = Nothing
        Me.LabelDCS53.Size = New System.Drawing.Size(177, 18)
        Me.LabelDCS53.TabIndex = 48
        Me.LabelDCS53.Text = "Category "
        Me.LabelDCS53.Visible = False
        '
        'cboGiftCate
        '
        Me.cboGiftCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboGiftCate.FocusBackColor = System.Drawing.Color.White
        Me.cboGiftCate.FocusForeColor = System.Drawing.Color.Black
        Me.cboGiftCate.FormattingEnabled = True
        Me.cboGiftCate.Location = New System.Drawing.Point(3, 21)
        Me.cboGiftCate.Name = "cboGiftCate"
        Me.cboGiftCate.Size = New System.Drawing.Size(177, 29)
        Me.cboGiftCate.StrictItemSelect = False
        Me.cboGiftCate.SuppressNavigation = False
        Me.cboGiftCate.TabIndex = 49
        Me.cboGiftCate.Visible = False
        '
        'txtGiftEligibilityBuyAmt
        '
        Me.txtGiftEligibilityBuyAmt.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtGiftEligibilityBuyAmt.DecimalPlaces = 0
        Me.txtGiftEligibilityBuyAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGiftEligibilityBuyAmt.FocusBackColor = System.Drawing.Color.White
        Me.txtGiftEligibilityBuyAmt.FocusForeColor = System.Drawing.Color.Black
        Me.txtGiftEligibilityBuyAmt.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGiftEligibilityBuyAmt.ForeColor = System.Drawing.Color.Silver
        Me.txtGiftEligibilityBuyAmt.InlineText = Nothing
        Me.txtGiftEligibilityBuyAmt.IsNegativeAllowed = False
        Me.txtGiftEligibilityBuyAmt.Location = New System.Drawing.Point(186, 21)
        Me.txtGiftEligibilityBuyAmt.MaxLines = 0.0R
        Me.txtGiftEligibilityBuyAmt.MaxValue = 0R
        Me.txtGiftEligibilityBuyAmt.MinValue = 0R
        Me.txtGiftEligibilityBuyAmt.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftEligibilityBuyAmt.Name = "txtGiftEligibilityBuyAmt"
        Me.txtGiftEligibilityBuyAmt.ShowSearchButton = False
        Me.txtGiftEligibilityBuyAmt.Size = New System.Drawing.Size(166, 30)
        Me.txtGiftEligibilityBuyAmt.SuppressNavigation = False
        Me.txtGiftEligibilityBuyAmt.TabIndex = 51
        Me.txtGiftEligibilityBuyAmt.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        Me.txtGiftEligibilityBuyAmt.Visible = False
        '
        'txtGiftVoucherDiscountAmt
        '
        Me.txtGiftVoucherDiscountAmt.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtGiftVoucherDiscountAmt.DecimalPlaces = 0
        Me.txtGiftVoucherDiscountAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGiftVoucherDiscountAmt.FocusBackColor = System.Drawing.Color.White
        Me.txtGiftVoucherDiscountAmt.FocusForeColor = System.Drawing.Color.Black
        Me.txtGiftVoucherDiscountAmt.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGiftVoucherDiscountAmt.ForeColor = System.Drawing.Color.Silver
        Me.txtGiftVoucherDiscountAmt.InlineText = Nothing
        Me.txtGiftVoucherDiscountAmt.IsNegativeAllowed = False
        Me.txtGiftVoucherDiscountAmt.Location = New System.Drawing.Point(358, 21)
        Me.txtGiftVoucherDiscountAmt.MaxLines = 0.0R
        Me.txtGiftVoucherDiscountAmt.MaxValue = 0R
        Me.txtGiftVoucherDiscountAmt.MinValue = 0R
        Me.txtGiftVoucherDiscountAmt.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftVoucherDiscountAmt.Name = "txtGiftVoucherDiscountAmt"
        Me.txtGiftVoucherDiscountAmt.ShowSearchButton = False
        Me.txtGiftVoucherDiscountAmt.Size = New System.Drawing.Size(156, 30)
        Me.txtGiftVoucherDiscountAmt.SuppressNavigation = False
        Me.txtGiftVoucherDiscountAmt.TabIndex = 53
        Me.txtGiftVoucherDiscountAmt.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        Me.txtGiftVoucherDiscountAmt.Visible = False
        '
        'btnGift
        '
        Me.btnGift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGift.FlatAppearance.BorderSize = 0
        Me.btnGift.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGift.Image = Global.InventoryBiz.My.Resources.Resources.add21
        Me.btnGift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGift.Location = New System.Drawing.Point(536, 21)
        Me.btnGift.Name = "btnGift"
        Me.btnGift.Size = New System.Drawing.Size(115, 24)
        Me.btnGift.TabIndex = 58
        Me.btnGift.Text = "Add"
        Me.btnGift.UseVisualStyleBackColor = True
        Me.btnGift.Visible = False
        '
        'cboOfferGroup
        '
        Me.cboOfferGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboOfferGroup.FocusBackColor = System.Drawing.Color.White
        Me.cboOfferGroup.FocusForeColor = System.Drawing.Color.Black
        Me.cboOfferGroup.FormattingEnabled = True
        Me.cboOfferGroup.Location = New System.Drawing.Point(529, 21)
        Me.cboOfferGroup.Name = "cboOfferGroup"
        Me.cboOfferGroup.Size = New System.Drawing.Size(1, 29)
        Me.cboOfferGroup.StrictItemSelect = False
        Me.cboOfferGroup.SuppressNavigation = False
        Me.cboOfferGroup.TabIndex = 57
        Me.cboOfferGroup.Visible = False
        '
        'txtEligibilityBillAmount
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtEligibilityBillAmount, 2)
        Me.txtEligibilityBillAmount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtEligibilityBillAmount.DecimalPlaces = 0
        Me.txtEligibilityBillAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEligibilityBillAmount.FocusBackColor = System.Drawing.Color.White
        Me.txtEligibilityBillAmount.FocusForeColor = System.Drawing.Color.Black
        Me.txtEligibilityBillAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEligibilityBillAmount.ForeColor = System.Drawing.Color.Silver
        Me.txtEligibilityBillAmount.InlineText = Nothing
        Me.txtEligibilityBillAmount.IsNegativeAllowed = False
        Me.txtEligibilityBillAmount.Location = New System.Drawing.Point(3, 179)
        Me.txtEligibilityBillAmount.MaxLines = 0.0R
        Me.txtEligibilityBillAmount.MaxValue = 0R
        Me.txtEligibilityBillAmount.MinValue = 0R
        Me.txtEligibilityBillAmount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEligibilityBillAmount.Name = "txtEligibilityBillAmount"
        Me.txtEligibilityBillAmount.ShowSearchButton = False
        Me.txtEligibilityBillAmount.Size = New System.Drawing.Size(289, 30)
        Me.txtEligibilityBillAmount.SuppressNavigation = False
        Me.txtEligibilityBillAmount.TabIndex = 10
        Me.txtEligibilityBillAmount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'txtGiftDescription
        '
        Me.txtGiftDescription.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtGiftDescription.DecimalPlaces = 0
        Me.txtGiftDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGiftDescription.FocusBackColor = System.Drawing.Color.White
        Me.txtGiftDescription.FocusForeColor = System.Drawing.Color.Black
        Me.txtGiftDescription.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGiftDescription.ForeColor = System.Drawing.Color.Silver
        Me.txtGiftDescription.InlineText = "Hello you Won Our New Year Gift Card Costing 1000 , Redeem it between 1-feb-2019" &
    " and 20-feb-2019 when you purchase above 5000.00 "
        Me.txtGiftDescription.IsNegativeAllowed = False
        Me.txtGiftDescription.Location = New System.Drawing.Point(298, 303)
        Me.txtGiftDescription.MaxLines = 0.0R
        Me.txtGiftDescription.MaxValue = 0R
        Me.txtGiftDescription.MinValue = 0R
        Me.txtGiftDescription.Multiline = True
        Me.txtGiftDescription.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGiftDescription.Name = "txtGiftDescription"
        Me.TableLayoutPanelDCS8.SetRowSpan(Me.txtGiftDescription, 4)
        Me.txtGiftDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGiftDescription.ShowSearchButton = False
        Me.txtGiftDescription.Size = New System.Drawing.Size(654, 94)
        Me.txtGiftDescription.SuppressNavigation = False
        Me.txtGiftDescription.TabIndex = 17
        Me.txtGiftDescription.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'dtpValidityEndDate
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.dtpValidityEndDate, 2)
        Me.dtpValidityEndDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpValidityEndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpValidityEndDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpValidityEndDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpValidityEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpValidityEndDate.Location = New System.Drawing.Point(3, 378)
        Me.dtpValidityEndDate.Name = "dtpValidityEndDate"
        Me.dtpValidityEndDate.Size = New System.Drawing.Size(289, 29)
        Me.dtpValidityEndDate.TabIndex = 14
        Me.dtpValidityEndDate.Value = New Date(2019, 2, 2, 0, 0, 0, 0)
        Me.dtpValidityEndDate.ValueFormatted = New Date(2019, 2, 2, 0, 0, 0, 0)
        '
        'LabelDCS43
        '
        Me.LabelDCS43.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS43, 2)
        Me.LabelDCS43.DisableRightButtonSwap = False
        Me.LabelDCS43.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS43.Location = New System.Drawing.Point(3, 352)
        Me.LabelDCS43.Name = "LabelDCS43"
        Me.LabelDCS43.SecondaryText = Nothing
        Me.LabelDCS43.Size = New System.Drawing.Size(289, 23)
        Me.LabelDCS43.TabIndex = 13
        Me.LabelDCS43.Text = "Validity End Date"
        '
        'dtpValidityStartDate
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.dtpValidityStartDate, 2)
        Me.dtpValidityStartDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpValidityStartDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpValidityStartDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpValidityStartDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpValidityStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpValidityStartDate.Location = New System.Drawing.Point(3, 325)
        Me.dtpValidityStartDate.Name = "dtpValidityStartDate"
        Me.dtpValidityStartDate.Size = New System.Drawing.Size(289, 29)
        Me.dtpValidityStartDate.TabIndex = 12
        Me.dtpValidityStartDate.Value = New Date(2019, 2, 2, 0, 0, 0, 0)
        Me.dtpValidityStartDate.ValueFormatted = New Date(2019, 2, 2, 0, 0, 0, 0)
        '
        'LabelDCS42
        '
        Me.LabelDCS42.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS42, 2)
        Me.LabelDCS42.DisableRightButtonSwap = False
        Me.LabelDCS42.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS42.Location = New System.Drawing.Point(3, 300)
        Me.LabelDCS42.Name = "LabelDCS42"
        Me.LabelDCS42.SecondaryText = Nothing
        Me.LabelDCS42.Size = New System.Drawing.Size(289, 22)
        Me.LabelDCS42.TabIndex = 11
        Me.LabelDCS42.Text = "Validity Start Date"
        '
        'LabelDCS57
        '
        Me.LabelDCS57.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS57, 2)
        Me.LabelDCS57.DisableRightButtonSwap = False
        Me.LabelDCS57.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS57.Location = New System.Drawing.Point(3, 203)
        Me.LabelDCS57.Name = "LabelDCS57"
        Me.LabelDCS57.SecondaryText = Nothing
        Me.LabelDCS57.Size = New System.Drawing.Size(289, 23)
        Me.LabelDCS57.TabIndex = 18
        Me.LabelDCS57.Text = "Start Offer After (Invdate"
        Me.LabelDCS57.Visible = False
        '
        'LabelDCS60
        '
        Me.LabelDCS60.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS60, 2)
        Me.LabelDCS60.DisableRightButtonSwap = False
        Me.LabelDCS60.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS60.Location = New System.Drawing.Point(3, 250)
        Me.LabelDCS60.Name = "LabelDCS60"
        Me.LabelDCS60.SecondaryText = Nothing
        Me.LabelDCS60.Size = New System.Drawing.Size(289, 23)
        Me.LabelDCS60.TabIndex = 19
        Me.LabelDCS60.Text = "Avail Offer Before (Invdate)"
        Me.LabelDCS60.Visible = False
        '
        'txtOfferStartDaysFromInvdate
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtOfferStartDaysFromInvdate, 2)
        Me.txtOfferStartDaysFromInvdate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtOfferStartDaysFromInvdate.DecimalPlaces = 0
        Me.txtOfferStartDaysFromInvdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOfferStartDaysFromInvdate.FocusBackColor = System.Drawing.Color.White
        Me.txtOfferStartDaysFromInvdate.FocusForeColor = System.Drawing.Color.Black
        Me.txtOfferStartDaysFromInvdate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOfferStartDaysFromInvdate.ForeColor = System.Drawing.Color.Silver
        Me.txtOfferStartDaysFromInvdate.InlineText = Nothing
        Me.txtOfferStartDaysFromInvdate.IsNegativeAllowed = False
        Me.txtOfferStartDaysFromInvdate.Location = New System.Drawing.Point(3, 229)
        Me.txtOfferStartDaysFromInvdate.MaxLines = 0.0R
        Me.txtOfferStartDaysFromInvdate.MaxValue = 0R
        Me.txtOfferStartDaysFromInvdate.MinValue = 0R
        Me.txtOfferStartDaysFromInvdate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOfferStartDaysFromInvdate.Name = "txtOfferStartDaysFromInvdate"
        Me.txtOfferStartDaysFromInvdate.ShowSearchButton = False
        Me.txtOfferStartDaysFromInvdate.Size = New System.Drawing.Size(289, 30)
        Me.txtOfferStartDaysFromInvdate.SuppressNavigation = False
        Me.txtOfferStartDaysFromInvdate.TabIndex = 20
        Me.txtOfferStartDaysFromInvdate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        Me.txtOfferStartDaysFromInvdate.Visible = False
        '
        'txtOfferEndDaysFromInvdate
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtOfferEndDaysFromInvdate, 2)
        Me.txtOfferEndDaysFromInvdate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtOfferEndDaysFromInvdate.DecimalPlaces = 0
        Me.txtOfferEndDaysFromInvdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOfferEndDaysFromInvdate.FocusBackColor = System.Drawing.Color.White
        Me.txtOfferEndDaysFromInvdate.FocusForeColor = System.Drawing.Color.Black
        Me.txtOfferEndDaysFromInvdate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOfferEndDaysFromInvdate.ForeColor = System.Drawing.Color.Silver
        Me.txtOfferEndDaysFromInvdate.InlineText = Nothing
        Me.txtOfferEndDaysFromInvdate.IsNegativeAllowed = False
        Me.txtOfferEndDaysFromInvdate.Location = New System.Drawing.Point(3, 276)
        Me.txtOfferEndDaysFromInvdate.MaxLines = 0.0R
        Me.txtOfferEndDaysFromInvdate.MaxValue = 0R
        Me.txtOfferEndDaysFromInvdate.MinValue = 0R
        Me.txtOfferEndDaysFromInvdate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOfferEndDaysFromInvdate.Name = "txtOfferEndDaysFromInvdate"
        Me.txtOfferEndDaysFromInvdate.ShowSearchButton = False
        Me.txtOfferEndDaysFromInvdate.Size = New System.Drawing.Size(289, 30)
        Me.txtOfferEndDaysFromInvdate.SuppressNavigation = False
        Me.txtOfferEndDaysFromInvdate.TabIndex = 21
        Me.txtOfferEndDaysFromInvdate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        Me.txtOfferEndDaysFromInvdate.Visible = False
        '
        'LabelDCS61
        '
        Me.LabelDCS61.AutoSize = True
        Me.LabelDCS61.DisableRightButtonSwap = False
        Me.LabelDCS61.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS61.Location = New System.Drawing.Point(298, 2)
        Me.LabelDCS61.Name = "LabelDCS61"
        Me.LabelDCS61.SecondaryText = Nothing
        Me.LabelDCS61.Size = New System.Drawing.Size(654, 23)
        Me.LabelDCS61.TabIndex = 22
        Me.LabelDCS61.Text = "Gift Vouchers Applicable for Customers Only. One time customer wont get offer"
        '
        'LabelDCS52
        '
        Me.LabelDCS52.AutoSize = True
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS52, 2)
        Me.LabelDCS52.DisableRightButtonSwap = False
        Me.LabelDCS52.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS52.Location = New System.Drawing.Point(3, 401)
        Me.LabelDCS52.Name = "LabelDCS52"
        Me.LabelDCS52.SecondaryText = Nothing
        Me.LabelDCS52.Size = New System.Drawing.Size(289, 23)
        Me.LabelDCS52.TabIndex = 23
        Me.LabelDCS52.Text = "Prefix"
        '
        'txtVchNoPrefix
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtVchNoPrefix, 2)
        Me.txtVchNoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtVchNoPrefix.DecimalPlaces = 0
        Me.txtVchNoPrefix.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtVchNoPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNoPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNoPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNoPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNoPrefix.InlineText = Nothing
        Me.txtVchNoPrefix.IsNegativeAllowed = False
        Me.txtVchNoPrefix.Location = New System.Drawing.Point(3, 427)
        Me.txtVchNoPrefix.MaxLength = 5
        Me.txtVchNoPrefix.MaxLines = 0.0R
        Me.txtVchNoPrefix.MaxValue = 0R
        Me.txtVchNoPrefix.MinValue = 0R
        Me.txtVchNoPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNoPrefix.Name = "txtVchNoPrefix"
        Me.txtVchNoPrefix.ShowSearchButton = False
        Me.txtVchNoPrefix.Size = New System.Drawing.Size(289, 30)
        Me.txtVchNoPrefix.SuppressNavigation = False
        Me.txtVchNoPrefix.TabIndex = 24
        Me.txtVchNoPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'Billwiseoffer
        '
        Me.Billwiseoffer.Controls.Add(Me.TableLayoutPanelDCS12)
        Me.Billwiseoffer.Location = New System.Drawing.Point(4, 30)
        Me.Billwiseoffer.Name = "Billwiseoffer"
        Me.Billwiseoffer.Size = New System.Drawing.Size(961, 515)
        Me.Billwiseoffer.TabIndex = 3
        Me.Billwiseoffer.Text = "Bill Wise Offer"
        Me.Billwiseoffer.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS12
        '
        Me.TableLayoutPanelDCS12.ColumnCount = 3
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.06471!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 230.0!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.93529!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txtbillwiseamountgreaterthan, 1, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.TableLayoutPanelDCS13, 0, 3)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.dgvbillwiseitem, 0, 4)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.cbobilltypeofoffer, 0, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS74, 0, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS77, 1, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.TableLayoutPanelDCS14, 0, 2)
        Me.TableLayoutPanelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS12.Name = "TableLayoutPanelDCS12"
        Me.TableLayoutPanelDCS12.RowCount = 5
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS12.Size = New System.Drawing.Size(961, 515)
        Me.TableLayoutPanelDCS12.TabIndex = 2
        '
        'txtbillwiseamountgreaterthan
        '
        Me.txtbillwiseamountgreaterthan.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtbillwiseamountgreaterthan.DecimalPlaces = 0
        Me.txtbillwiseamountgreaterthan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwiseamountgreaterthan.FocusBackColor = System.Drawing.Color.White
        Me.txtbillwiseamountgreaterthan.FocusForeColor = System.Drawing.Color.Black
        Me.txtbillwiseamountgreaterthan.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtbillwiseamountgreaterthan.ForeColor = System.Drawing.Color.Silver
        Me.txtbillwiseamountgreaterthan.InlineText = ""
        Me.txtbillwiseamountgreaterthan.IsNegativeAllowed = False
        Me.txtbillwiseamountgreaterthan.Location = New System.Drawing.Point(310, 23)
        Me.txtbillwiseamountgreaterthan.MaxLines = 0.0R
        Me.txtbillwiseamountgreaterthan.MaxValue = 0R
        Me.txtbillwiseamountgreaterthan.MinValue = 0R
        Me.txtbillwiseamountgreaterthan.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtbillwiseamountgreaterthan.Name = "txtbillwiseamountgreaterthan"
        Me.txtbillwiseamountgreaterthan.ShowSearchButton = False
        Me.txtbillwiseamountgreaterthan.Size = New System.Drawing.Size(224, 30)
        Me.txtbillwiseamountgreaterthan.SuppressNavigation = False
        Me.txtbillwiseamountgreaterthan.TabIndex = 25
        Me.txtbillwiseamountgreaterthan.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'TableLayoutPanelDCS13
        '
        Me.TableLayoutPanelDCS13.ColumnCount = 4
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.TableLayoutPanelDCS13, 3)
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS13.Controls.Add(Me.LabelDCS73, 0, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.txtbillwiseitem, 0, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.LabelDCS68, 1, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.txtbillwisefreeqty, 1, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.LabelDCS70, 2, 0)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.txtbillwiseitemratefixed, 2, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.btnbillwiseadditemtogrid, 3, 1)
        Me.TableLayoutPanelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS13.Location = New System.Drawing.Point(3, 95)
        Me.TableLayoutPanelDCS13.Name = "TableLayoutPanelDCS13"
        Me.TableLayoutPanelDCS13.RowCount = 2
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 53.96825!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.03175!))
        Me.TableLayoutPanelDCS13.Size = New System.Drawing.Size(955, 73)
        Me.TableLayoutPanelDCS13.TabIndex = 1
        '
        'LabelDCS73
        '
        Me.LabelDCS73.AutoSize = True
        Me.LabelDCS73.DisableRightButtonSwap = False
        Me.LabelDCS73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS73.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS73.Name = "LabelDCS73"
        Me.LabelDCS73.SecondaryText = Nothing
        Me.LabelDCS73.Size = New System.Drawing.Size(232, 39)
        Me.LabelDCS73.TabIndex = 38
        Me.LabelDCS73.Text = "Offer Applicable Items List"
        '
        'txtbillwiseitem
        '
        Me.txtbillwiseitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwiseitem.Location = New System.Drawing.Point(3, 42)
        Me.txtbillwiseitem.Name = "txtbillwiseitem"
        Me.txtbillwiseitem.Size = New System.Drawing.Size(232, 29)
        Me.txtbillwiseitem.TabIndex = 37
        '
        'LabelDCS68
        '
        Me.LabelDCS68.AutoSize = True
        Me.LabelDCS68.DisableRightButtonSwap = False
        Me.LabelDCS68.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS68.Location = New System.Drawing.Point(241, 0)
        Me.LabelDCS68.Name = "LabelDCS68"
        Me.LabelDCS68.SecondaryText = Nothing
        Me.LabelDCS68.Size = New System.Drawing.Size(232, 39)
        Me.LabelDCS68.TabIndex = 30
        Me.LabelDCS68.Text = "Number of Free Quantity as per Offer"
        '
        'txtbillwisefreeqty
        '
        Me.txtbillwisefreeqty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtbillwisefreeqty.DecimalPlaces = 2
        Me.txtbillwisefreeqty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwisefreeqty.FocusBackColor = System.Drawing.Color.White
        Me.txtbillwisefreeqty.FocusForeColor = System.Drawing.Color.Black
        Me.txtbillwisefreeqty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtbillwisefreeqty.ForeColor = System.Drawing.Color.Silver
        Me.txtbillwisefreeqty.InlineText = "Enter Free Qty"
        Me.txtbillwisefreeqty.IsNegativeAllowed = False
        Me.txtbillwisefreeqty.Location = New System.Drawing.Point(241, 42)
        Me.txtbillwisefreeqty.MaxLines = 0.0R
        Me.txtbillwisefreeqty.MaxValue = 0R
        Me.txtbillwisefreeqty.MinValue = 0R
        Me.txtbillwisefreeqty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtbillwisefreeqty.Name = "txtbillwisefreeqty"
        Me.txtbillwisefreeqty.ShowSearchButton = False
        Me.txtbillwisefreeqty.Size = New System.Drawing.Size(232, 30)
        Me.txtbillwisefreeqty.SuppressNavigation = False
        Me.txtbillwisefreeqty.TabIndex = 31
        Me.txtbillwisefreeqty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'LabelDCS70
        '
        Me.LabelDCS70.AutoSize = True
        Me.LabelDCS70.DisableRightButtonSwap = False
        Me.LabelDCS70.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS70.Location = New System.Drawing.Point(479, 0)
        Me.LabelDCS70.Name = "LabelDCS70"
        Me.LabelDCS70.SecondaryText = Nothing
        Me.LabelDCS70.Size = New System.Drawing.Size(232, 23)
        Me.LabelDCS70.TabIndex = 34
        Me.LabelDCS70.Text = "Rate Fixed"
        '
        'txtbillwiseitemratefixed
        '
        Me.txtbillwiseitemratefixed.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtbillwiseitemratefixed.DecimalPlaces = 2
        Me.txtbillwiseitemratefixed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwiseitemratefixed.FocusBackColor = System.Drawing.Color.White
        Me.txtbillwiseitemratefixed.FocusForeColor = System.Drawing.Color.Black
        Me.txtbillwiseitemratefixed.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtbillwiseitemratefixed.ForeColor = System.Drawing.Color.Silver
        Me.txtbillwiseitemratefixed.InlineText = "Rate Amount"
        Me.txtbillwiseitemratefixed.IsNegativeAllowed = False
        Me.txtbillwiseitemratefixed.Location = New System.Drawing.Point(479, 42)
        Me.txtbillwiseitemratefixed.MaxLines = 0.0R
        Me.txtbillwiseitemratefixed.MaxValue = 0R
        Me.txtbillwiseitemratefixed.MinValue = 0R
        Me.txtbillwiseitemratefixed.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtbillwiseitemratefixed.Name = "txtbillwiseitemratefixed"
        Me.txtbillwiseitemratefixed.ShowSearchButton = False
        Me.txtbillwiseitemratefixed.Size = New System.Drawing.Size(232, 30)
        Me.txtbillwiseitemratefixed.SuppressNavigation = False
        Me.txtbillwiseitemratefixed.TabIndex = 35
        Me.txtbillwiseitemratefixed.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'btnbillwiseadditemtogrid
        '
        Me.btnbillwiseadditemtogrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnbillwiseadditemtogrid.Image = Global.InventoryBiz.My.Resources.Resources.add
        Me.btnbillwiseadditemtogrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbillwiseadditemtogrid.Location = New System.Drawing.Point(717, 42)
        Me.btnbillwiseadditemtogrid.Name = "btnbillwiseadditemtogrid"
        Me.btnbillwiseadditemtogrid.Size = New System.Drawing.Size(235, 28)
        Me.btnbillwiseadditemtogrid.TabIndex = 36
        Me.btnbillwiseadditemtogrid.Text = "Add template To Grid"
        Me.btnbillwiseadditemtogrid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnbillwiseadditemtogrid.UseVisualStyleBackColor = True
        '
        'dgvbillwiseitem
        '
        Me.dgvbillwiseitem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvbillwiseitem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn9, Me.DataGridViewButtonColumn1, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.dgvbillwiseitem, 3)
        Me.dgvbillwiseitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvbillwiseitem.Location = New System.Drawing.Point(3, 174)
        Me.dgvbillwiseitem.Name = "dgvbillwiseitem"
        Me.dgvbillwiseitem.ReadOnly = True
        Me.dgvbillwiseitem.Size = New System.Drawing.Size(955, 338)
        Me.dgvbillwiseitem.TabIndex = 8
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Offer Item"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Rate Fixed"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "No of free"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Bill Amount  > "
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = "Delete"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.ReadOnly = True
        Me.DataGridViewButtonColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewButtonColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "OfferItemId"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "SellingItemStockId"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "OfferStockID"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'cbobilltypeofoffer
        '
        Me.cbobilltypeofoffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbobilltypeofoffer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobilltypeofoffer.FocusBackColor = System.Drawing.Color.White
        Me.cbobilltypeofoffer.FocusForeColor = System.Drawing.Color.Black
        Me.cbobilltypeofoffer.FormattingEnabled = True
        Me.cbobilltypeofoffer.Items.AddRange(New Object() {"Free Quantity of  Item", "Bill Discount "})
        Me.cbobilltypeofoffer.Location = New System.Drawing.Point(3, 23)
        Me.cbobilltypeofoffer.Name = "cbobilltypeofoffer"
        Me.cbobilltypeofoffer.Size = New System.Drawing.Size(301, 29)
        Me.cbobilltypeofoffer.StrictItemSelect = False
        Me.cbobilltypeofoffer.SuppressNavigation = False
        Me.cbobilltypeofoffer.TabIndex = 21
        '
        'LabelDCS74
        '
        Me.LabelDCS74.AutoSize = True
        Me.LabelDCS74.DisableRightButtonSwap = False
        Me.LabelDCS74.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS74.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS74.Name = "LabelDCS74"
        Me.LabelDCS74.SecondaryText = Nothing
        Me.LabelDCS74.Size = New System.Drawing.Size(301, 20)
        Me.LabelDCS74.TabIndex = 20
        Me.LabelDCS74.Text = "Type Of Offer"
        '
        'LabelDCS77
        '
        Me.LabelDCS77.AutoSize = True
        Me.LabelDCS77.DisableRightButtonSwap = False
        Me.LabelDCS77.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS77.Location = New System.Drawing.Point(310, 0)
        Me.LabelDCS77.Name = "LabelDCS77"
        Me.LabelDCS77.SecondaryText = Nothing
        Me.LabelDCS77.Size = New System.Drawing.Size(224, 20)
        Me.LabelDCS77.TabIndex = 7
        Me.LabelDCS77.Text = "When Bill Amount is Greater than"
        '
        'TableLayoutPanelDCS14
        '
        Me.TableLayoutPanelDCS14.ColumnCount = 4
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.TableLayoutPanelDCS14, 3)
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.66667!))
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.66667!))
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.66667!))
        Me.TableLayoutPanelDCS14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS14.Controls.Add(Me.txtbillwisecashdiscamt, 3, 0)
        Me.TableLayoutPanelDCS14.Controls.Add(Me.txtbillwisecashdiscper, 0, 0)
        Me.TableLayoutPanelDCS14.Controls.Add(Me.LabelDCS67, 2, 0)
        Me.TableLayoutPanelDCS14.Controls.Add(Me.LabelDCS66, 0, 0)
        Me.TableLayoutPanelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS14.Location = New System.Drawing.Point(3, 53)
        Me.TableLayoutPanelDCS14.Name = "TableLayoutPanelDCS14"
        Me.TableLayoutPanelDCS14.RowCount = 1
        Me.TableLayoutPanelDCS14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS14.Size = New System.Drawing.Size(955, 36)
        Me.TableLayoutPanelDCS14.TabIndex = 48
        '
        'txtbillwisecashdiscamt
        '
        Me.txtbillwisecashdiscamt.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtbillwisecashdiscamt.DecimalPlaces = 0
        Me.txtbillwisecashdiscamt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwisecashdiscamt.FocusBackColor = System.Drawing.Color.White
        Me.txtbillwisecashdiscamt.FocusForeColor = System.Drawing.Color.Black
        Me.txtbillwisecashdiscamt.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtbillwisecashdiscamt.ForeColor = System.Drawing.Color.Silver
        Me.txtbillwisecashdiscamt.InlineText = ""
        Me.txtbillwisecashdiscamt.IsNegativeAllowed = False
        Me.txtbillwisecashdiscamt.Location = New System.Drawing.Point(765, 3)
        Me.txtbillwisecashdiscamt.MaxLines = 0.0R
        Me.txtbillwisecashdiscamt.MaxValue = 0R
        Me.txtbillwisecashdiscamt.MinValue = 0R
        Me.txtbillwisecashdiscamt.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtbillwisecashdiscamt.Name = "txtbillwisecashdiscamt"
        Me.txtbillwisecashdiscamt.ShowSearchButton = False
        Me.txtbillwisecashdiscamt.Size = New System.Drawing.Size(187, 30)
        Me.txtbillwisecashdiscamt.SuppressNavigation = False
        Me.txtbillwisecashdiscamt.TabIndex = 42
        Me.txtbillwisecashdiscamt.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'txtbillwisecashdiscper
        '
        Me.txtbillwisecashdiscper.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Amount
        Me.txtbillwisecashdiscper.DecimalPlaces = 0
        Me.txtbillwisecashdiscper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtbillwisecashdiscper.FocusBackColor = System.Drawing.Color.White
        Me.txtbillwisecashdiscper.FocusForeColor = System.Drawing.Color.Black
        Me.txtbillwisecashdiscper.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtbillwisecashdiscper.ForeColor = System.Drawing.Color.Silver
        Me.txtbillwisecashdiscper.InlineText = ""
        Me.txtbillwisecashdiscper.IsNegativeAllowed = False
        Me.txtbillwisecashdiscper.Location = New System.Drawing.Point(257, 3)
        Me.txtbillwisecashdiscper.MaxLines = 0.0R
        Me.txtbillwisecashdiscper.MaxValue = 0R
        Me.txtbillwisecashdiscper.MinValue = 0R
        Me.txtbillwisecashdiscper.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtbillwisecashdiscper.Name = "txtbillwisecashdiscper"
        Me.txtbillwisecashdiscper.ShowSearchButton = False
        Me.txtbillwisecashdiscper.Size = New System.Drawing.Size(248, 30)
        Me.txtbillwisecashdiscper.SuppressNavigation = False
        Me.txtbillwisecashdiscper.TabIndex = 41
        Me.txtbillwisecashdiscper.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Standard
        '
        'LabelDCS67
        '
        Me.LabelDCS67.AutoSize = True
        Me.LabelDCS67.DisableRightButtonSwap = False
        Me.LabelDCS67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS67.Location = New System.Drawing.Point(511, 0)
        Me.LabelDCS67.Name = "LabelDCS67"
        Me.LabelDCS67.SecondaryText = Nothing
        Me.LabelDCS67.Size = New System.Drawing.Size(248, 36)
        Me.LabelDCS67.TabIndex = 40
        Me.LabelDCS67.Text = "Cash Discount Amount"
        '
        'LabelDCS66
        '
        Me.LabelDCS66.AutoSize = True
        Me.LabelDCS66.DisableRightButtonSwap = False
        Me.LabelDCS66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS66.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS66.Name = "LabelDCS66"
        Me.LabelDCS66.SecondaryText = Nothing
        Me.LabelDCS66.Size = New System.Drawing.Size(248, 36)
        Me.LabelDCS66.TabIndex = 39
        Me.LabelDCS66.Text = "Cash Discount%"
        '
        'ChkDefaultOffer
        '
        Me.ChkDefaultOffer.AutoSize = True
        Me.ChkDefaultOffer.Location = New System.Drawing.Point(764, 611)
        Me.ChkDefaultOffer.Name = "ChkDefaultOffer"
        Me.ChkDefaultOffer.Size = New System.Drawing.Size(208, 27)
        Me.ChkDefaultOffer.TabIndex = 44
        Me.ChkDefaultOffer.Text = "Default On Customer master"
        Me.ChkDefaultOffer.UseVisualStyleBackColor = True
        '
        'panelsearch
        '
        Me.panelsearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelsearch.Controls.Add(Me.tlpitem)
        Me.panelsearch.Location = New System.Drawing.Point(131, 6)
        Me.panelsearch.Name = "panelsearch"
        Me.panelsearch.Size = New System.Drawing.Size(685, 291)
        Me.panelsearch.TabIndex = 39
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
        Me.tlpitem.Controls.Add(Me.Label3, 0, 3)
        Me.tlpitem.Controls.Add(Me.dgvSubMenu, 0, 2)
        Me.tlpitem.Controls.Add(Me.btnBatchCreate, 6, 0)
        Me.tlpitem.Controls.Add(Me.btnItemEdit, 4, 0)
        Me.tlpitem.Controls.Add(Me.btnNew, 3, 0)
        Me.tlpitem.Controls.Add(Me.btnView, 5, 0)
        Me.tlpitem.Controls.Add(Me.lblSelected, 1, 0)
    End Sub

End Class
