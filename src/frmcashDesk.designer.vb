Partial Class frmcashDesk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmcashDesk))
        Me.BackSpace = New DCSCustomControls.LabelDCS()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.lblBillAmountValue = New DCSCustomControls.LabelDCS()
        Me.lblBalanceValue = New DCSCustomControls.LabelDCS()
        Me.tlpAdvanced = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkFocustoCard = New System.Windows.Forms.CheckBox()
        Me.lblAmount = New DCSCustomControls.LabelDCS()
        Me.lblLedger = New DCSCustomControls.LabelDCS()
        Me.dtpChequeDate = New DCSCustomControls.DateTimePickerDCS()
        Me.Label16 = New DCSCustomControls.LabelDCS()
        Me.txtBankTransferCommission = New DCSCustomControls.TextBoxDCS()
        Me.txtCardCommission = New DCSCustomControls.TextBoxDCS()
        Me.txtWalletsCommission = New DCSCustomControls.TextBoxDCS()
        Me.chkcard = New System.Windows.Forms.CheckBox()
        Me.chkWallets = New System.Windows.Forms.CheckBox()
        Me.chkCoupons = New System.Windows.Forms.CheckBox()
        Me.chkCredit = New System.Windows.Forms.CheckBox()
        Me.chkCheque = New System.Windows.Forms.CheckBox()
        Me.chkBank = New System.Windows.Forms.CheckBox()
        Me.chkExchangeShort = New System.Windows.Forms.CheckBox()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.chkShownumpad = New System.Windows.Forms.CheckBox()
        Me.chkShowCurency = New System.Windows.Forms.CheckBox()
        Me.chkLockcardledger = New System.Windows.Forms.CheckBox()
        Me.chkLockWalletledger = New System.Windows.Forms.CheckBox()
        Me.chkLockCouponLedger = New System.Windows.Forms.CheckBox()
        Me.chkLockcreditLedger = New System.Windows.Forms.CheckBox()
        Me.chkLockchequeLedger = New System.Windows.Forms.CheckBox()
        Me.chkLockbankedger = New System.Windows.Forms.CheckBox()
        Me.btnCloseSettings = New System.Windows.Forms.Button()
        Me.cmbBankTransferLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbCreditLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbChequeLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbCardLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbWalletsLedger = New DCSCustomControls.ComboBoxDCS()
        Me.cmbCouponsLedger = New DCSCustomControls.ComboBoxDCS()
        Me.Pcard = New System.Windows.Forms.PictureBox()
        Me.txtCheque = New DCSCustomControls.TextBoxDCS()
        Me.txtBankTransfer = New DCSCustomControls.TextBoxDCS()
        Me.txtCard = New DCSCustomControls.TextBoxDCS()
        Me.txtWallets = New DCSCustomControls.TextBoxDCS()
        Me.txtCoupons = New DCSCustomControls.TextBoxDCS()
        Me.txtCredit = New DCSCustomControls.TextBoxDCS()
        Me.txtCardNo = New DCSCustomControls.TextBoxDCS()
        Me.lblCash = New DCSCustomControls.LabelDCS()
        Me.tlpNumericPad = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dot = New DCSCustomControls.LabelDCS()
        Me.Clear = New DCSCustomControls.LabelDCS()
        Me.Zero = New DCSCustomControls.LabelDCS()
        Me.Nine = New DCSCustomControls.LabelDCS()
        Me.Eight = New DCSCustomControls.LabelDCS()
        Me.Seven = New DCSCustomControls.LabelDCS()
        Me.Six = New DCSCustomControls.LabelDCS()
        Me.Five = New DCSCustomControls.LabelDCS()
        Me.Four = New DCSCustomControls.LabelDCS()
        Me.Three = New DCSCustomControls.LabelDCS()
        Me.two = New DCSCustomControls.LabelDCS()
        Me.One = New DCSCustomControls.LabelDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlptender = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblbankTransfer = New DCSCustomControls.LabelDCS()
        Me.lblBillAmt = New DCSCustomControls.LabelDCS()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.lblExchangeShortBalance = New DCSCustomControls.LabelDCS()
        Me.txtExchangeShortBalance = New DCSCustomControls.LabelDCS()
        Me.txtCash = New DCSCustomControls.TextBoxDCS()
        Me.lblExchanegShort = New DCSCustomControls.LabelDCS()
        Me.lblCurrency = New DCSCustomControls.LabelDCS()
        Me.txtExchangeShort = New System.Windows.Forms.TextBox()
        Me.cmbWalletsNo = New DCSCustomControls.TextBoxDCS()
        Me.cmbCouponsNo = New DCSCustomControls.TextBoxDCS()
        Me.cmbCreditNo = New DCSCustomControls.TextBoxDCS()
        Me.cmbChequeNo = New DCSCustomControls.TextBoxDCS()
        Me.cmbBankTransferNo = New DCSCustomControls.TextBoxDCS()
        Me.tlpToolBar = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnNUmberPad = New System.Windows.Forms.Button()
        Me.btnCurrency = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.txtPayableAmount = New DCSCustomControls.LabelDCS()
        Me.lblpayableAmount = New DCSCustomControls.LabelDCS()
        Me.lblcardLabel = New DCSCustomControls.LabelDCS()
        Me.lblWalletLabel = New DCSCustomControls.LabelDCS()
        Me.lblCouponLabel = New DCSCustomControls.LabelDCS()
        Me.lblCreditLabel = New DCSCustomControls.LabelDCS()
        Me.lblChequeLabel = New DCSCustomControls.LabelDCS()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblBillAmount = New DCSCustomControls.LabelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.flpCurrency = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpUSD = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtUSD = New DCSCustomControls.TextBoxDCS()
        Me.lblUSDExchange = New DCSCustomControls.LabelDCS()
        Me.tlpSAR = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblSARExchange = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtSAR = New DCSCustomControls.TextBoxDCS()
        Me.tlpBHD = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBHDExchange = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtBHD = New DCSCustomControls.TextBoxDCS()
        Me.tlpAED = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblAEDExchange = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.txtAED = New DCSCustomControls.TextBoxDCS()
        Me.tlpKWD = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblKWDExchange = New DCSCustomControls.LabelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.txtKWD = New DCSCustomControls.TextBoxDCS()
        Me.tlpOMR = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblOMRExchange = New DCSCustomControls.LabelDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.txtOMR = New DCSCustomControls.TextBoxDCS()
        Me.TabControl1 = New TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.tlpAdvanced.SuspendLayout()
        CType(Me.Pcard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpNumericPad.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tlptender.SuspendLayout()
        Me.tlpToolBar.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.flpCurrency.SuspendLayout()
        Me.tlpUSD.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpSAR.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBHD.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpAED.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpKWD.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpOMR.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackSpace
        '
        Me.BackSpace.BackColor = System.Drawing.Color.Firebrick
        Me.BackSpace.DisableRightButtonSwap = False
        Me.BackSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackSpace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BackSpace.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpace.Location = New System.Drawing.Point(259, 253)
        Me.BackSpace.Name = "BackSpace"
        Me.BackSpace.SecondaryText = Nothing
        Me.BackSpace.Size = New System.Drawing.Size(80, 85)
        Me.BackSpace.TabIndex = 61
        Me.BackSpace.Tag = "Back"
        Me.BackSpace.Text = "Back"
        Me.BackSpace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Image = My.Resources.Resources.close_NW
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.Location = New System.Drawing.Point(122, 3)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(113, 38)
        Me.BtnClose.TabIndex = 60
        Me.BtnClose.Text = "Esc"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(113, 38)
        Me.btnSave.TabIndex = 33
        Me.btnSave.Text = "F5"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'lblBillAmountValue
        '
        Me.lblBillAmountValue.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblBillAmountValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlptender.SetColumnSpan(Me.lblBillAmountValue, 2)
        Me.lblBillAmountValue.DisableRightButtonSwap = False
        Me.lblBillAmountValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBillAmountValue.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillAmountValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBillAmountValue.Location = New System.Drawing.Point(203, 45)
        Me.lblBillAmountValue.Name = "lblBillAmountValue"
        Me.lblBillAmountValue.SecondaryText = Nothing
        Me.lblBillAmountValue.Size = New System.Drawing.Size(327, 32)
        Me.lblBillAmountValue.TabIndex = 555
        Me.lblBillAmountValue.Text = "00.00"
        Me.lblBillAmountValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalanceValue
        '
        Me.lblBalanceValue.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblBalanceValue.DisableRightButtonSwap = False
        Me.lblBalanceValue.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBalanceValue.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBalanceValue.Location = New System.Drawing.Point(3, 307)
        Me.lblBalanceValue.Name = "lblBalanceValue"
        Me.lblBalanceValue.SecondaryText = Nothing
        Me.lblBalanceValue.Size = New System.Drawing.Size(527, 32)
        Me.lblBalanceValue.TabIndex = 6666
        Me.lblBalanceValue.Text = "00.00"
        Me.lblBalanceValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpAdvanced
        '
        Me.tlpAdvanced.ColumnCount = 3
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.45337!))
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.54663!))
        Me.tlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpAdvanced.Controls.Add(Me.chkFocustoCard, 0, 11)
        Me.tlpAdvanced.Controls.Add(Me.lblAmount, 0, 1)
        Me.tlpAdvanced.Controls.Add(Me.lblLedger, 1, 1)
        Me.tlpAdvanced.Controls.Add(Me.dtpChequeDate, 2, 6)
        Me.tlpAdvanced.Controls.Add(Me.Label16, 2, 1)
        Me.tlpAdvanced.Controls.Add(Me.txtBankTransferCommission, 2, 7)
        Me.tlpAdvanced.Controls.Add(Me.txtCardCommission, 2, 2)
        Me.tlpAdvanced.Controls.Add(Me.txtWalletsCommission, 2, 3)
        Me.tlpAdvanced.Controls.Add(Me.chkcard, 0, 2)
        Me.tlpAdvanced.Controls.Add(Me.chkWallets, 0, 3)
        Me.tlpAdvanced.Controls.Add(Me.chkCoupons, 0, 4)
        Me.tlpAdvanced.Controls.Add(Me.chkCredit, 0, 5)
        Me.tlpAdvanced.Controls.Add(Me.chkCheque, 0, 6)
        Me.tlpAdvanced.Controls.Add(Me.chkBank, 0, 7)
        Me.tlpAdvanced.Controls.Add(Me.chkExchangeShort, 0, 8)
        Me.tlpAdvanced.Controls.Add(Me.LabelDCS12, 0, 0)
        Me.tlpAdvanced.Controls.Add(Me.chkShownumpad, 0, 9)
        Me.tlpAdvanced.Controls.Add(Me.chkShowCurency, 0, 10)
        Me.tlpAdvanced.Controls.Add(Me.chkLockcardledger, 1, 2)
        Me.tlpAdvanced.Controls.Add(Me.chkLockWalletledger, 1, 3)
        Me.tlpAdvanced.Controls.Add(Me.chkLockCouponLedger, 1, 4)
        Me.tlpAdvanced.Controls.Add(Me.chkLockcreditLedger, 1, 5)
        Me.tlpAdvanced.Controls.Add(Me.chkLockchequeLedger, 1, 6)
        Me.tlpAdvanced.Controls.Add(Me.chkLockbankedger, 1, 7)
        Me.tlpAdvanced.Controls.Add(Me.btnCloseSettings, 1, 12)
        Me.tlpAdvanced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAdvanced.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAdvanced.Location = New System.Drawing.Point(3, 3)
        Me.tlpAdvanced.Name = "tlpAdvanced"
        Me.tlpAdvanced.RowCount = 13
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAdvanced.Size = New System.Drawing.Size(343, 339)
        Me.tlpAdvanced.TabIndex = 8
        '
        'chkFocustoCard
        '
        Me.chkFocustoCard.AutoSize = True
        Me.tlpAdvanced.SetColumnSpan(Me.chkFocustoCard, 2)
        Me.chkFocustoCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFocustoCard.FlatAppearance.BorderSize = 0
        Me.chkFocustoCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFocustoCard.Location = New System.Drawing.Point(3, 311)
        Me.chkFocustoCard.Name = "chkFocustoCard"
        Me.chkFocustoCard.Size = New System.Drawing.Size(291, 22)
        Me.chkFocustoCard.TabIndex = 54
        Me.chkFocustoCard.Text = "Focus to CARD for mixed Mode"
        Me.chkFocustoCard.UseVisualStyleBackColor = True
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.DisableRightButtonSwap = False
        Me.lblAmount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAmount.Location = New System.Drawing.Point(3, 33)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.SecondaryText = Nothing
        Me.lblAmount.Size = New System.Drawing.Size(117, 23)
        Me.lblAmount.TabIndex = 35
        Me.lblAmount.Text = "Show/hide"
        '
        'lblLedger
        '
        Me.lblLedger.AutoSize = True
        Me.lblLedger.DisableRightButtonSwap = False
        Me.lblLedger.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLedger.Location = New System.Drawing.Point(126, 33)
        Me.lblLedger.Name = "lblLedger"
        Me.lblLedger.SecondaryText = Nothing
        Me.lblLedger.Size = New System.Drawing.Size(168, 23)
        Me.lblLedger.TabIndex = 36
        Me.lblLedger.Text = "Allow User Selection"
        '
        'dtpChequeDate
        '
        Me.dtpChequeDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpChequeDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpChequeDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpChequeDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpChequeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChequeDate.Location = New System.Drawing.Point(300, 171)
        Me.dtpChequeDate.Name = "dtpChequeDate"
        Me.dtpChequeDate.Size = New System.Drawing.Size(40, 29)
        Me.dtpChequeDate.TabIndex = 23
        Me.dtpChequeDate.Value = New Date(2017, 2, 3, 0, 0, 0, 0)
        Me.dtpChequeDate.ValueFormatted = New Date(2017, 2, 3, 0, 0, 0, 0)
        Me.dtpChequeDate.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.DisableRightButtonSwap = False
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label16.Location = New System.Drawing.Point(300, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.SecondaryText = Nothing
        Me.Label16.Size = New System.Drawing.Size(40, 28)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Charges"
        '
        'txtBankTransferCommission
        '
        Me.txtBankTransferCommission.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtBankTransferCommission.DecimalPlaces = 0
        Me.txtBankTransferCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankTransferCommission.FocusBackColor = System.Drawing.Color.White
        Me.txtBankTransferCommission.FocusForeColor = System.Drawing.Color.Black
        Me.txtBankTransferCommission.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBankTransferCommission.ForeColor = System.Drawing.Color.Silver
        Me.txtBankTransferCommission.InlineText = Nothing
        Me.txtBankTransferCommission.IsNegativeAllowed = False
        Me.txtBankTransferCommission.Location = New System.Drawing.Point(300, 199)
        Me.txtBankTransferCommission.MaxLength = 50
        Me.txtBankTransferCommission.MaxLines = 0R
        Me.txtBankTransferCommission.MaxValue = 0R
        Me.txtBankTransferCommission.MinValue = 0R
        Me.txtBankTransferCommission.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBankTransferCommission.Name = "txtBankTransferCommission"
        Me.txtBankTransferCommission.ShowSearchButton = False
        Me.txtBankTransferCommission.Size = New System.Drawing.Size(40, 30)
        Me.txtBankTransferCommission.SuppressNavigation = False
        Me.txtBankTransferCommission.TabIndex = 24
        Me.txtBankTransferCommission.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtCardCommission
        '
        Me.txtCardCommission.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtCardCommission.DecimalPlaces = 0
        Me.txtCardCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCardCommission.FocusBackColor = System.Drawing.Color.White
        Me.txtCardCommission.FocusForeColor = System.Drawing.Color.Black
        Me.txtCardCommission.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCardCommission.ForeColor = System.Drawing.Color.Silver
        Me.txtCardCommission.InlineText = Nothing
        Me.txtCardCommission.IsNegativeAllowed = False
        Me.txtCardCommission.Location = New System.Drawing.Point(300, 59)
        Me.txtCardCommission.MaxLength = 10
        Me.txtCardCommission.MaxLines = 0R
        Me.txtCardCommission.MaxValue = 0R
        Me.txtCardCommission.MinValue = 0R
        Me.txtCardCommission.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCardCommission.Name = "txtCardCommission"
        Me.txtCardCommission.ShowSearchButton = False
        Me.txtCardCommission.Size = New System.Drawing.Size(40, 30)
        Me.txtCardCommission.SuppressNavigation = False
        Me.txtCardCommission.TabIndex = 21
        Me.txtCardCommission.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtWalletsCommission
        '
        Me.txtWalletsCommission.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtWalletsCommission.DecimalPlaces = 0
        Me.txtWalletsCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWalletsCommission.FocusBackColor = System.Drawing.Color.White
        Me.txtWalletsCommission.FocusForeColor = System.Drawing.Color.Black
        Me.txtWalletsCommission.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtWalletsCommission.ForeColor = System.Drawing.Color.Silver
        Me.txtWalletsCommission.InlineText = Nothing
        Me.txtWalletsCommission.IsNegativeAllowed = False
        Me.txtWalletsCommission.Location = New System.Drawing.Point(300, 87)
        Me.txtWalletsCommission.MaxLength = 50
        Me.txtWalletsCommission.MaxLines = 0R
        Me.txtWalletsCommission.MaxValue = 0R
        Me.txtWalletsCommission.MinValue = 0R
        Me.txtWalletsCommission.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWalletsCommission.Name = "txtWalletsCommission"
        Me.txtWalletsCommission.ShowSearchButton = False
        Me.txtWalletsCommission.Size = New System.Drawing.Size(40, 30)
        Me.txtWalletsCommission.SuppressNavigation = False
        Me.txtWalletsCommission.TabIndex = 22
        Me.txtWalletsCommission.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'chkcard
        '
        Me.chkcard.AutoSize = True
        Me.chkcard.Checked = True
        Me.chkcard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkcard.Location = New System.Drawing.Point(3, 59)
        Me.chkcard.Name = "chkcard"
        Me.chkcard.Size = New System.Drawing.Size(68, 22)
        Me.chkcard.TabIndex = 43
        Me.chkcard.Text = "Card"
        Me.chkcard.UseVisualStyleBackColor = True
        '
        'chkWallets
        '
        Me.chkWallets.AutoSize = True
        Me.chkWallets.Location = New System.Drawing.Point(3, 87)
        Me.chkWallets.Name = "chkWallets"
        Me.chkWallets.Size = New System.Drawing.Size(86, 22)
        Me.chkWallets.TabIndex = 44
        Me.chkWallets.Text = "Wallets"
        Me.chkWallets.UseVisualStyleBackColor = True
        '
        'chkCoupons
        '
        Me.chkCoupons.AutoSize = True
        Me.chkCoupons.Location = New System.Drawing.Point(3, 115)
        Me.chkCoupons.Name = "chkCoupons"
        Me.chkCoupons.Size = New System.Drawing.Size(100, 22)
        Me.chkCoupons.TabIndex = 45
        Me.chkCoupons.Text = "Coupons"
        Me.chkCoupons.UseVisualStyleBackColor = True
        '
        'chkCredit
        '
        Me.chkCredit.AutoSize = True
        Me.chkCredit.Checked = True
        Me.chkCredit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCredit.Location = New System.Drawing.Point(3, 143)
        Me.chkCredit.Name = "chkCredit"
        Me.chkCredit.Size = New System.Drawing.Size(78, 22)
        Me.chkCredit.TabIndex = 46
        Me.chkCredit.Text = "Credit"
        Me.chkCredit.UseVisualStyleBackColor = True
        '
        'chkCheque
        '
        Me.chkCheque.AutoSize = True
        Me.chkCheque.Location = New System.Drawing.Point(3, 171)
        Me.chkCheque.Name = "chkCheque"
        Me.chkCheque.Size = New System.Drawing.Size(91, 22)
        Me.chkCheque.TabIndex = 47
        Me.chkCheque.Text = "Cheque"
        Me.chkCheque.UseVisualStyleBackColor = True
        '
        'chkBank
        '
        Me.chkBank.AutoSize = True
        Me.chkBank.Location = New System.Drawing.Point(3, 199)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.Size = New System.Drawing.Size(117, 22)
        Me.chkBank.TabIndex = 48
        Me.chkBank.Text = "Bank Transfer"
        Me.chkBank.UseVisualStyleBackColor = True
        '
        'chkExchangeShort
        '
        Me.chkExchangeShort.AutoSize = True
        Me.chkExchangeShort.Checked = True
        Me.chkExchangeShort.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlpAdvanced.SetColumnSpan(Me.chkExchangeShort, 2)
        Me.chkExchangeShort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkExchangeShort.Location = New System.Drawing.Point(3, 227)
        Me.chkExchangeShort.Name = "chkExchangeShort"
        Me.chkExchangeShort.Size = New System.Drawing.Size(291, 22)
        Me.chkExchangeShort.TabIndex = 49
        Me.chkExchangeShort.Text = "Previous Short / Excess"
        Me.chkExchangeShort.UseVisualStyleBackColor = True
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.BackColor = System.Drawing.Color.DarkSlateGray
        Me.tlpAdvanced.SetColumnSpan(Me.LabelDCS12, 3)
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(337, 28)
        Me.LabelDCS12.TabIndex = 50
        Me.LabelDCS12.Text = "Settings"
        '
        'chkShownumpad
        '
        Me.chkShownumpad.AutoSize = True
        Me.chkShownumpad.Checked = True
        Me.chkShownumpad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlpAdvanced.SetColumnSpan(Me.chkShownumpad, 2)
        Me.chkShownumpad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShownumpad.Location = New System.Drawing.Point(3, 255)
        Me.chkShownumpad.Name = "chkShownumpad"
        Me.chkShownumpad.Size = New System.Drawing.Size(291, 22)
        Me.chkShownumpad.TabIndex = 51
        Me.chkShownumpad.Text = "Show Num Pad (Touch Entry)"
        Me.chkShownumpad.UseVisualStyleBackColor = True
        '
        'chkShowCurency
        '
        Me.chkShowCurency.AutoSize = True
        Me.chkShowCurency.Checked = True
        Me.chkShowCurency.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tlpAdvanced.SetColumnSpan(Me.chkShowCurency, 2)
        Me.chkShowCurency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowCurency.FlatAppearance.BorderSize = 0
        Me.chkShowCurency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkShowCurency.Location = New System.Drawing.Point(3, 283)
        Me.chkShowCurency.Name = "chkShowCurency"
        Me.chkShowCurency.Size = New System.Drawing.Size(291, 22)
        Me.chkShowCurency.TabIndex = 52
        Me.chkShowCurency.Text = "Show Currency (Other Country Currencies)"
        Me.chkShowCurency.UseVisualStyleBackColor = True
        '
        'chkLockcardledger
        '
        Me.chkLockcardledger.AutoSize = True
        Me.chkLockcardledger.Location = New System.Drawing.Point(126, 59)
        Me.chkLockcardledger.Name = "chkLockcardledger"
        Me.chkLockcardledger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockcardledger.TabIndex = 55
        Me.chkLockcardledger.Text = "Lock Selection"
        Me.chkLockcardledger.UseVisualStyleBackColor = True
        '
        'chkLockWalletledger
        '
        Me.chkLockWalletledger.AutoSize = True
        Me.chkLockWalletledger.Location = New System.Drawing.Point(126, 87)
        Me.chkLockWalletledger.Name = "chkLockWalletledger"
        Me.chkLockWalletledger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockWalletledger.TabIndex = 55
        Me.chkLockWalletledger.Text = "Lock Selection"
        Me.chkLockWalletledger.UseVisualStyleBackColor = True
        '
        'chkLockCouponLedger
        '
        Me.chkLockCouponLedger.AutoSize = True
        Me.chkLockCouponLedger.Location = New System.Drawing.Point(126, 115)
        Me.chkLockCouponLedger.Name = "chkLockCouponLedger"
        Me.chkLockCouponLedger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockCouponLedger.TabIndex = 55
        Me.chkLockCouponLedger.Text = "Lock Selection"
        Me.chkLockCouponLedger.UseVisualStyleBackColor = True
        '
        'chkLockcreditLedger
        '
        Me.chkLockcreditLedger.AutoSize = True
        Me.chkLockcreditLedger.Location = New System.Drawing.Point(126, 143)
        Me.chkLockcreditLedger.Name = "chkLockcreditLedger"
        Me.chkLockcreditLedger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockcreditLedger.TabIndex = 55
        Me.chkLockcreditLedger.Text = "Lock Selection"
        Me.chkLockcreditLedger.UseVisualStyleBackColor = True
        '
        'chkLockchequeLedger
        '
        Me.chkLockchequeLedger.AutoSize = True
        Me.chkLockchequeLedger.Location = New System.Drawing.Point(126, 171)
        Me.chkLockchequeLedger.Name = "chkLockchequeLedger"
        Me.chkLockchequeLedger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockchequeLedger.TabIndex = 55
        Me.chkLockchequeLedger.Text = "Lock Selection"
        Me.chkLockchequeLedger.UseVisualStyleBackColor = True
        '
        'chkLockbankedger
        '
        Me.chkLockbankedger.AutoSize = True
        Me.chkLockbankedger.Location = New System.Drawing.Point(126, 199)
        Me.chkLockbankedger.Name = "chkLockbankedger"
        Me.chkLockbankedger.Size = New System.Drawing.Size(140, 22)
        Me.chkLockbankedger.TabIndex = 55
        Me.chkLockbankedger.Text = "Lock Selection"
        Me.chkLockbankedger.UseVisualStyleBackColor = True
        '
        'btnCloseSettings
        '
        Me.btnCloseSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseSettings.FlatAppearance.BorderSize = 0
        Me.btnCloseSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseSettings.Location = New System.Drawing.Point(126, 339)
        Me.btnCloseSettings.Name = "btnCloseSettings"
        Me.btnCloseSettings.Size = New System.Drawing.Size(168, 22)
        Me.btnCloseSettings.TabIndex = 53
        Me.btnCloseSettings.Text = "Save && Close"
        Me.btnCloseSettings.UseVisualStyleBackColor = True
        '
        'cmbBankTransferLedger
        '
        Me.cmbBankTransferLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBankTransferLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBankTransferLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbBankTransferLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBankTransferLedger.FormattingEnabled = True
        Me.cmbBankTransferLedger.ItemHeight = 28
        Me.cmbBankTransferLedger.Location = New System.Drawing.Point(325, 415)
        Me.cmbBankTransferLedger.Name = "cmbBankTransferLedger"
        Me.cmbBankTransferLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbBankTransferLedger.StrictItemSelect = False
        Me.cmbBankTransferLedger.SuppressNavigation = False
        Me.cmbBankTransferLedger.TabIndex = 13
        '
        'cmbCreditLedger
        '
        Me.cmbCreditLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCreditLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCreditLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbCreditLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCreditLedger.FormattingEnabled = True
        Me.cmbCreditLedger.Location = New System.Drawing.Point(325, 345)
        Me.cmbCreditLedger.Name = "cmbCreditLedger"
        Me.cmbCreditLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbCreditLedger.StrictItemSelect = False
        Me.cmbCreditLedger.SuppressNavigation = False
        Me.cmbCreditLedger.TabIndex = 8
        '
        'cmbChequeLedger
        '
        Me.cmbChequeLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbChequeLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChequeLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbChequeLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbChequeLedger.FormattingEnabled = True
        Me.cmbChequeLedger.Location = New System.Drawing.Point(325, 380)
        Me.cmbChequeLedger.Name = "cmbChequeLedger"
        Me.cmbChequeLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbChequeLedger.StrictItemSelect = False
        Me.cmbChequeLedger.SuppressNavigation = False
        Me.cmbChequeLedger.TabIndex = 12
        '
        'cmbCardLedger
        '
        Me.cmbCardLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCardLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbCardLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCardLedger.FormattingEnabled = True
        Me.cmbCardLedger.Location = New System.Drawing.Point(325, 240)
        Me.cmbCardLedger.Name = "cmbCardLedger"
        Me.cmbCardLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbCardLedger.StrictItemSelect = False
        Me.cmbCardLedger.SuppressNavigation = False
        Me.cmbCardLedger.TabIndex = 9
        '
        'cmbWalletsLedger
        '
        Me.cmbWalletsLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbWalletsLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWalletsLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbWalletsLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbWalletsLedger.FormattingEnabled = True
        Me.cmbWalletsLedger.Location = New System.Drawing.Point(325, 275)
        Me.cmbWalletsLedger.Name = "cmbWalletsLedger"
        Me.cmbWalletsLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbWalletsLedger.StrictItemSelect = False
        Me.cmbWalletsLedger.SuppressNavigation = False
        Me.cmbWalletsLedger.TabIndex = 10
        '
        'cmbCouponsLedger
        '
        Me.cmbCouponsLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCouponsLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCouponsLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbCouponsLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCouponsLedger.FormattingEnabled = True
        Me.cmbCouponsLedger.Location = New System.Drawing.Point(325, 310)
        Me.cmbCouponsLedger.Name = "cmbCouponsLedger"
        Me.cmbCouponsLedger.Size = New System.Drawing.Size(205, 36)
        Me.cmbCouponsLedger.StrictItemSelect = False
        Me.cmbCouponsLedger.SuppressNavigation = False
        Me.cmbCouponsLedger.TabIndex = 11
        '
        'Pcard
        '
        Me.Pcard.InitialImage = My.Resources.Resources.card
        Me.Pcard.Location = New System.Drawing.Point(241, 3)
        Me.Pcard.Name = "Pcard"
        Me.Pcard.Size = New System.Drawing.Size(62, 38)
        Me.Pcard.TabIndex = 38
        Me.Pcard.TabStop = False
        '
        'txtCheque
        '
        Me.txtCheque.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtCheque.DecimalPlaces = 5
        Me.txtCheque.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCheque.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtCheque.FocusForeColor = System.Drawing.Color.Black
        Me.txtCheque.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCheque.ForeColor = System.Drawing.Color.Silver
        Me.txtCheque.InlineText = "Cheque Amount"
        Me.txtCheque.IsNegativeAllowed = False
        Me.txtCheque.Location = New System.Drawing.Point(203, 380)
        Me.txtCheque.MaxLength = 20
        Me.txtCheque.MaxLines = 0R
        Me.txtCheque.MaxValue = 0R
        Me.txtCheque.MinValue = 0R
        Me.txtCheque.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCheque.Name = "txtCheque"
        Me.txtCheque.ShowSearchButton = False
        Me.txtCheque.Size = New System.Drawing.Size(116, 30)
        Me.txtCheque.SuppressNavigation = False
        Me.txtCheque.TabIndex = 6
        Me.txtCheque.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtBankTransfer
        '
        Me.txtBankTransfer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtBankTransfer.DecimalPlaces = 5
        Me.txtBankTransfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankTransfer.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtBankTransfer.FocusForeColor = System.Drawing.Color.Black
        Me.txtBankTransfer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBankTransfer.ForeColor = System.Drawing.Color.Silver
        Me.txtBankTransfer.InlineText = "Bank transfer Amount"
        Me.txtBankTransfer.IsNegativeAllowed = False
        Me.txtBankTransfer.Location = New System.Drawing.Point(203, 415)
        Me.txtBankTransfer.MaxLength = 20
        Me.txtBankTransfer.MaxLines = 0R
        Me.txtBankTransfer.MaxValue = 0R
        Me.txtBankTransfer.MinValue = 0R
        Me.txtBankTransfer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBankTransfer.Name = "txtBankTransfer"
        Me.txtBankTransfer.ShowSearchButton = False
        Me.txtBankTransfer.Size = New System.Drawing.Size(116, 30)
        Me.txtBankTransfer.SuppressNavigation = False
        Me.txtBankTransfer.TabIndex = 7
        Me.txtBankTransfer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtCard
        '
        Me.txtCard.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtCard.DecimalPlaces = 5
        Me.txtCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCard.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtCard.FocusForeColor = System.Drawing.Color.Black
        Me.txtCard.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCard.ForeColor = System.Drawing.Color.Silver
        Me.txtCard.InlineText = "Card F3"
        Me.txtCard.IsNegativeAllowed = False
        Me.txtCard.Location = New System.Drawing.Point(203, 240)
        Me.txtCard.MaxLength = 20
        Me.txtCard.MaxLines = 0R
        Me.txtCard.MaxValue = 0R
        Me.txtCard.MinValue = 0R
        Me.txtCard.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCard.Name = "txtCard"
        Me.txtCard.ShowSearchButton = False
        Me.txtCard.Size = New System.Drawing.Size(116, 30)
        Me.txtCard.SuppressNavigation = False
        Me.txtCard.TabIndex = 2
        Me.txtCard.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtWallets
        '
        Me.txtWallets.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtWallets.DecimalPlaces = 5
        Me.txtWallets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWallets.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtWallets.FocusForeColor = System.Drawing.Color.Black
        Me.txtWallets.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtWallets.ForeColor = System.Drawing.Color.Silver
        Me.txtWallets.InlineText = "Wallets F4"
        Me.txtWallets.IsNegativeAllowed = False
        Me.txtWallets.Location = New System.Drawing.Point(203, 275)
        Me.txtWallets.MaxLength = 20
        Me.txtWallets.MaxLines = 0R
        Me.txtWallets.MaxValue = 0R
        Me.txtWallets.MinValue = 0R
        Me.txtWallets.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtWallets.Name = "txtWallets"
        Me.txtWallets.ShowSearchButton = False
        Me.txtWallets.Size = New System.Drawing.Size(116, 30)
        Me.txtWallets.SuppressNavigation = False
        Me.txtWallets.TabIndex = 3
        Me.txtWallets.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtCoupons
        '
        Me.txtCoupons.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtCoupons.DecimalPlaces = 5
        Me.txtCoupons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCoupons.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtCoupons.FocusForeColor = System.Drawing.Color.Black
        Me.txtCoupons.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCoupons.ForeColor = System.Drawing.Color.Silver
        Me.txtCoupons.InlineText = "Food Coupons F6"
        Me.txtCoupons.IsNegativeAllowed = False
        Me.txtCoupons.Location = New System.Drawing.Point(203, 310)
        Me.txtCoupons.MaxLength = 20
        Me.txtCoupons.MaxLines = 0R
        Me.txtCoupons.MaxValue = 0R
        Me.txtCoupons.MinValue = 0R
        Me.txtCoupons.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCoupons.Name = "txtCoupons"
        Me.txtCoupons.ShowSearchButton = False
        Me.txtCoupons.Size = New System.Drawing.Size(116, 30)
        Me.txtCoupons.SuppressNavigation = False
        Me.txtCoupons.TabIndex = 4
        Me.txtCoupons.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtCredit
        '
        Me.txtCredit.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtCredit.DecimalPlaces = 5
        Me.txtCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCredit.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtCredit.FocusForeColor = System.Drawing.Color.Black
        Me.txtCredit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCredit.ForeColor = System.Drawing.Color.Silver
        Me.txtCredit.InlineText = "Credit to Account"
        Me.txtCredit.IsNegativeAllowed = False
        Me.txtCredit.Location = New System.Drawing.Point(203, 345)
        Me.txtCredit.MaxLength = 20
        Me.txtCredit.MaxLines = 0R
        Me.txtCredit.MaxValue = 0R
        Me.txtCredit.MinValue = 0R
        Me.txtCredit.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.ShowSearchButton = False
        Me.txtCredit.Size = New System.Drawing.Size(116, 30)
        Me.txtCredit.SuppressNavigation = False
        Me.txtCredit.TabIndex = 5
        Me.txtCredit.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'txtCardNo
        '
        Me.txtCardNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtCardNo.DecimalPlaces = 0
        Me.txtCardNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCardNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.txtCardNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtCardNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCardNo.ForeColor = System.Drawing.Color.Silver
        Me.txtCardNo.InlineText = "Card Number"
        Me.txtCardNo.IsNegativeAllowed = False
        Me.txtCardNo.Location = New System.Drawing.Point(103, 240)
        Me.txtCardNo.MaxLength = 0
        Me.txtCardNo.MaxLines = 0R
        Me.txtCardNo.MaxValue = 0R
        Me.txtCardNo.MinValue = 0R
        Me.txtCardNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.ShowSearchButton = False
        Me.txtCardNo.Size = New System.Drawing.Size(94, 30)
        Me.txtCardNo.SuppressNavigation = False
        Me.txtCardNo.TabIndex = 16
        Me.txtCardNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'lblCash
        '
        Me.lblCash.AutoSize = True
        Me.tlptender.SetColumnSpan(Me.lblCash, 2)
        Me.lblCash.DisableRightButtonSwap = False
        Me.lblCash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCash.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCash.Location = New System.Drawing.Point(3, 139)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.SecondaryText = Nothing
        Me.lblCash.Size = New System.Drawing.Size(194, 32)
        Me.lblCash.TabIndex = 32
        Me.lblCash.Text = "Cash [F2]"
        Me.lblCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tlpNumericPad
        '
        Me.tlpNumericPad.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNumericPad.ColumnCount = 4
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.Controls.Add(Me.dot, 3, 2)
        Me.tlpNumericPad.Controls.Add(Me.Clear, 2, 2)
        Me.tlpNumericPad.Controls.Add(Me.BackSpace, 3, 3)
        Me.tlpNumericPad.Controls.Add(Me.Zero, 1, 2)
        Me.tlpNumericPad.Controls.Add(Me.Nine, 0, 2)
        Me.tlpNumericPad.Controls.Add(Me.Eight, 3, 1)
        Me.tlpNumericPad.Controls.Add(Me.Seven, 2, 1)
        Me.tlpNumericPad.Controls.Add(Me.Six, 1, 1)
        Me.tlpNumericPad.Controls.Add(Me.Five, 0, 1)
        Me.tlpNumericPad.Controls.Add(Me.Four, 3, 0)
        Me.tlpNumericPad.Controls.Add(Me.Three, 2, 0)
        Me.tlpNumericPad.Controls.Add(Me.two, 1, 0)
        Me.tlpNumericPad.Controls.Add(Me.One, 0, 0)
        Me.tlpNumericPad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpNumericPad.Location = New System.Drawing.Point(3, 3)
        Me.tlpNumericPad.Name = "tlpNumericPad"
        Me.tlpNumericPad.RowCount = 4
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpNumericPad.Size = New System.Drawing.Size(343, 339)
        Me.tlpNumericPad.TabIndex = 34
        '
        'dot
        '
        Me.dot.BackColor = System.Drawing.Color.Transparent
        Me.dot.DisableRightButtonSwap = False
        Me.dot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dot.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dot.Location = New System.Drawing.Point(259, 169)
        Me.dot.Name = "dot"
        Me.dot.SecondaryText = Nothing
        Me.dot.Size = New System.Drawing.Size(80, 83)
        Me.dot.TabIndex = 28
        Me.dot.Tag = "."
        Me.dot.Text = "."
        Me.dot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Clear
        '
        Me.Clear.BackColor = System.Drawing.Color.Firebrick
        Me.Clear.DisableRightButtonSwap = False
        Me.Clear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Clear.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear.Location = New System.Drawing.Point(174, 169)
        Me.Clear.Name = "Clear"
        Me.Clear.SecondaryText = Nothing
        Me.Clear.Size = New System.Drawing.Size(78, 83)
        Me.Clear.TabIndex = 27
        Me.Clear.Tag = "C"
        Me.Clear.Text = "C"
        Me.Clear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Zero
        '
        Me.Zero.BackColor = System.Drawing.Color.Transparent
        Me.Zero.DisableRightButtonSwap = False
        Me.Zero.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Zero.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zero.Location = New System.Drawing.Point(89, 169)
        Me.Zero.Name = "Zero"
        Me.Zero.SecondaryText = Nothing
        Me.Zero.Size = New System.Drawing.Size(78, 83)
        Me.Zero.TabIndex = 24
        Me.Zero.Tag = "0"
        Me.Zero.Text = "0"
        Me.Zero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Nine
        '
        Me.Nine.BackColor = System.Drawing.Color.Transparent
        Me.Nine.DisableRightButtonSwap = False
        Me.Nine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Nine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nine.Location = New System.Drawing.Point(4, 169)
        Me.Nine.Name = "Nine"
        Me.Nine.SecondaryText = Nothing
        Me.Nine.Size = New System.Drawing.Size(78, 83)
        Me.Nine.TabIndex = 23
        Me.Nine.Tag = "9"
        Me.Nine.Text = "9"
        Me.Nine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Eight
        '
        Me.Eight.BackColor = System.Drawing.Color.Transparent
        Me.Eight.DisableRightButtonSwap = False
        Me.Eight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Eight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Eight.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Eight.Location = New System.Drawing.Point(259, 85)
        Me.Eight.Name = "Eight"
        Me.Eight.SecondaryText = Nothing
        Me.Eight.Size = New System.Drawing.Size(80, 83)
        Me.Eight.TabIndex = 22
        Me.Eight.Tag = "8"
        Me.Eight.Text = "8"
        Me.Eight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Seven
        '
        Me.Seven.BackColor = System.Drawing.Color.Transparent
        Me.Seven.DisableRightButtonSwap = False
        Me.Seven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Seven.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Seven.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seven.Location = New System.Drawing.Point(174, 85)
        Me.Seven.Name = "Seven"
        Me.Seven.SecondaryText = Nothing
        Me.Seven.Size = New System.Drawing.Size(78, 83)
        Me.Seven.TabIndex = 21
        Me.Seven.Tag = "7"
        Me.Seven.Text = "7"
        Me.Seven.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Six
        '
        Me.Six.BackColor = System.Drawing.Color.Transparent
        Me.Six.DisableRightButtonSwap = False
        Me.Six.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Six.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Six.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Six.Location = New System.Drawing.Point(89, 85)
        Me.Six.Name = "Six"
        Me.Six.SecondaryText = Nothing
        Me.Six.Size = New System.Drawing.Size(78, 83)
        Me.Six.TabIndex = 20
        Me.Six.Tag = "6"
        Me.Six.Text = "6"
        Me.Six.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Five
        '
        Me.Five.BackColor = System.Drawing.Color.Transparent
        Me.Five.DisableRightButtonSwap = False
        Me.Five.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Five.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Five.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Five.Location = New System.Drawing.Point(4, 85)
        Me.Five.Name = "Five"
        Me.Five.SecondaryText = Nothing
        Me.Five.Size = New System.Drawing.Size(78, 83)
        Me.Five.TabIndex = 19
        Me.Five.Tag = "5"
        Me.Five.Text = "5"
        Me.Five.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Four
        '
        Me.Four.BackColor = System.Drawing.Color.Transparent
        Me.Four.DisableRightButtonSwap = False
        Me.Four.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Four.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Four.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Four.Location = New System.Drawing.Point(259, 1)
        Me.Four.Name = "Four"
        Me.Four.SecondaryText = Nothing
        Me.Four.Size = New System.Drawing.Size(80, 83)
        Me.Four.TabIndex = 18
        Me.Four.Tag = "4"
        Me.Four.Text = "4"
        Me.Four.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Three
        '
        Me.Three.BackColor = System.Drawing.Color.Transparent
        Me.Three.DisableRightButtonSwap = False
        Me.Three.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Three.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Three.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Three.Location = New System.Drawing.Point(174, 1)
        Me.Three.Name = "Three"
        Me.Three.SecondaryText = Nothing
        Me.Three.Size = New System.Drawing.Size(78, 83)
        Me.Three.TabIndex = 17
        Me.Three.Tag = "3"
        Me.Three.Text = "3"
        Me.Three.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'two
        '
        Me.two.BackColor = System.Drawing.Color.Transparent
        Me.two.DisableRightButtonSwap = False
        Me.two.Dock = System.Windows.Forms.DockStyle.Fill
        Me.two.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.two.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.two.Location = New System.Drawing.Point(89, 1)
        Me.two.Name = "two"
        Me.two.SecondaryText = Nothing
        Me.two.Size = New System.Drawing.Size(78, 83)
        Me.two.TabIndex = 16
        Me.two.Tag = "2"
        Me.two.Text = "2"
        Me.two.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'One
        '
        Me.One.BackColor = System.Drawing.Color.Transparent
        Me.One.DisableRightButtonSwap = False
        Me.One.Dock = System.Windows.Forms.DockStyle.Fill
        Me.One.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.One.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.One.Location = New System.Drawing.Point(4, 1)
        Me.One.Name = "One"
        Me.One.SecondaryText = Nothing
        Me.One.Size = New System.Drawing.Size(78, 83)
        Me.One.TabIndex = 15
        Me.One.Tag = "1"
        Me.One.Text = "1"
        Me.One.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.tlptender)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblBalanceValue)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(540, 395)
        Me.FlowLayoutPanel1.TabIndex = 6667
        '
        'tlptender
        '
        Me.tlptender.AutoScroll = True
        Me.tlptender.ColumnCount = 4
        Me.tlptender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlptender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlptender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.tlptender.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 211.0!))
        Me.tlptender.Controls.Add(Me.lblbankTransfer, 0, 12)
        Me.tlptender.Controls.Add(Me.cmbBankTransferLedger, 3, 12)
        Me.tlptender.Controls.Add(Me.lblBillAmt, 0, 1)
        Me.tlptender.Controls.Add(Me.cmbChequeLedger, 3, 11)
        Me.tlptender.Controls.Add(Me.cmbCreditLedger, 3, 10)
        Me.tlptender.Controls.Add(Me.txtCurrency, 2, 6)
        Me.tlptender.Controls.Add(Me.lblBillAmountValue, 2, 1)
        Me.tlptender.Controls.Add(Me.lblExchangeShortBalance, 0, 2)
        Me.tlptender.Controls.Add(Me.txtExchangeShortBalance, 2, 2)
        Me.tlptender.Controls.Add(Me.lblCash, 0, 4)
        Me.tlptender.Controls.Add(Me.txtCash, 2, 4)
        Me.tlptender.Controls.Add(Me.lblExchanegShort, 0, 5)
        Me.tlptender.Controls.Add(Me.lblCurrency, 0, 6)
        Me.tlptender.Controls.Add(Me.txtExchangeShort, 2, 5)
        Me.tlptender.Controls.Add(Me.cmbCouponsLedger, 3, 9)
        Me.tlptender.Controls.Add(Me.cmbWalletsLedger, 3, 8)
        Me.tlptender.Controls.Add(Me.cmbCardLedger, 3, 7)
        Me.tlptender.Controls.Add(Me.txtCardNo, 1, 7)
        Me.tlptender.Controls.Add(Me.txtCard, 2, 7)
        Me.tlptender.Controls.Add(Me.txtWallets, 2, 8)
        Me.tlptender.Controls.Add(Me.txtCoupons, 2, 9)
        Me.tlptender.Controls.Add(Me.txtCredit, 2, 10)
        Me.tlptender.Controls.Add(Me.txtCheque, 2, 11)
        Me.tlptender.Controls.Add(Me.cmbWalletsNo, 1, 8)
        Me.tlptender.Controls.Add(Me.cmbCouponsNo, 1, 9)
        Me.tlptender.Controls.Add(Me.cmbCreditNo, 1, 10)
        Me.tlptender.Controls.Add(Me.cmbChequeNo, 1, 11)
        Me.tlptender.Controls.Add(Me.txtBankTransfer, 2, 12)
        Me.tlptender.Controls.Add(Me.cmbBankTransferNo, 1, 12)
        Me.tlptender.Controls.Add(Me.tlpToolBar, 0, 0)
        Me.tlptender.Controls.Add(Me.txtPayableAmount, 2, 3)
        Me.tlptender.Controls.Add(Me.lblpayableAmount, 0, 3)
        Me.tlptender.Controls.Add(Me.lblcardLabel, 0, 7)
        Me.tlptender.Controls.Add(Me.lblWalletLabel, 0, 8)
        Me.tlptender.Controls.Add(Me.lblCouponLabel, 0, 9)
        Me.tlptender.Controls.Add(Me.lblCreditLabel, 0, 10)
        Me.tlptender.Controls.Add(Me.lblChequeLabel, 0, 11)
        Me.tlptender.Location = New System.Drawing.Point(3, 3)
        Me.tlptender.Name = "tlptender"
        Me.tlptender.RowCount = 14
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlptender.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlptender.Size = New System.Drawing.Size(533, 301)
        Me.tlptender.TabIndex = 6667
        '
        'lblbankTransfer
        '
        Me.lblbankTransfer.AutoSize = True
        Me.lblbankTransfer.DisableRightButtonSwap = False
        Me.lblbankTransfer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblbankTransfer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbankTransfer.Location = New System.Drawing.Point(3, 412)
        Me.lblbankTransfer.Name = "lblbankTransfer"
        Me.lblbankTransfer.SecondaryText = Nothing
        Me.lblbankTransfer.Size = New System.Drawing.Size(94, 35)
        Me.lblbankTransfer.TabIndex = 6689
        Me.lblbankTransfer.Text = "Bank"
        Me.lblbankTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBillAmt
        '
        Me.lblBillAmt.AutoSize = True
        Me.tlptender.SetColumnSpan(Me.lblBillAmt, 2)
        Me.lblBillAmt.DisableRightButtonSwap = False
        Me.lblBillAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBillAmt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillAmt.Location = New System.Drawing.Point(3, 45)
        Me.lblBillAmt.Name = "lblBillAmt"
        Me.lblBillAmt.SecondaryText = Nothing
        Me.lblBillAmt.Size = New System.Drawing.Size(194, 32)
        Me.lblBillAmt.TabIndex = 6682
        Me.lblBillAmt.Text = "Bill Amount"
        Me.lblBillAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurrency
        '
        Me.tlptender.SetColumnSpan(Me.txtCurrency, 2)
        Me.txtCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCurrency.Location = New System.Drawing.Point(203, 205)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(327, 34)
        Me.txtCurrency.TabIndex = 6669
        Me.txtCurrency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExchangeShortBalance
        '
        Me.lblExchangeShortBalance.AutoSize = True
        Me.tlptender.SetColumnSpan(Me.lblExchangeShortBalance, 2)
        Me.lblExchangeShortBalance.DisableRightButtonSwap = False
        Me.lblExchangeShortBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExchangeShortBalance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExchangeShortBalance.Location = New System.Drawing.Point(3, 77)
        Me.lblExchangeShortBalance.Name = "lblExchangeShortBalance"
        Me.lblExchangeShortBalance.SecondaryText = Nothing
        Me.lblExchangeShortBalance.Size = New System.Drawing.Size(194, 35)
        Me.lblExchangeShortBalance.TabIndex = 6670
        Me.lblExchangeShortBalance.Text = "Previous Short Balance"
        Me.lblExchangeShortBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExchangeShortBalance
        '
        Me.txtExchangeShortBalance.AutoSize = True
        Me.txtExchangeShortBalance.BackColor = System.Drawing.Color.DarkSlateGray
        Me.tlptender.SetColumnSpan(Me.txtExchangeShortBalance, 2)
        Me.txtExchangeShortBalance.DisableRightButtonSwap = False
        Me.txtExchangeShortBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtExchangeShortBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtExchangeShortBalance.Location = New System.Drawing.Point(203, 80)
        Me.txtExchangeShortBalance.Margin = New System.Windows.Forms.Padding(3)
        Me.txtExchangeShortBalance.Name = "txtExchangeShortBalance"
        Me.txtExchangeShortBalance.SecondaryText = Nothing
        Me.txtExchangeShortBalance.Size = New System.Drawing.Size(327, 29)
        Me.txtExchangeShortBalance.TabIndex = 6671
        Me.txtExchangeShortBalance.Text = "0000"
        Me.txtExchangeShortBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCash
        '
        Me.tlptender.SetColumnSpan(Me.txtCash, 2)
        Me.txtCash.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Decimal
        Me.txtCash.DecimalPlaces = 5
        Me.txtCash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCash.FocusBackColor = System.Drawing.Color.White
        Me.txtCash.FocusForeColor = System.Drawing.Color.Black
        Me.txtCash.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCash.ForeColor = System.Drawing.Color.Silver
        Me.txtCash.InlineText = Nothing
        Me.txtCash.IsNegativeAllowed = False
        Me.txtCash.Location = New System.Drawing.Point(203, 142)
        Me.txtCash.MaxLines = 0R
        Me.txtCash.MaxValue = 0R
        Me.txtCash.MinValue = 0R
        Me.txtCash.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.ShowSearchButton = False
        Me.txtCash.Size = New System.Drawing.Size(327, 30)
        Me.txtCash.SuppressNavigation = False
        Me.txtCash.TabIndex = 0
        Me.txtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCash.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'lblExchanegShort
        '
        Me.lblExchanegShort.AutoSize = True
        Me.tlptender.SetColumnSpan(Me.lblExchanegShort, 2)
        Me.lblExchanegShort.DisableRightButtonSwap = False
        Me.lblExchanegShort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExchanegShort.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExchanegShort.Location = New System.Drawing.Point(3, 171)
        Me.lblExchanegShort.Name = "lblExchanegShort"
        Me.lblExchanegShort.SecondaryText = Nothing
        Me.lblExchanegShort.Size = New System.Drawing.Size(194, 31)
        Me.lblExchanegShort.TabIndex = 6668
        Me.lblExchanegShort.Text = "Shortage of Currency"
        Me.lblExchanegShort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.DisableRightButtonSwap = False
        Me.lblCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrency.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.Location = New System.Drawing.Point(3, 202)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.SecondaryText = Nothing
        Me.lblCurrency.Size = New System.Drawing.Size(94, 35)
        Me.lblCurrency.TabIndex = 6672
        Me.lblCurrency.Text = "Currency"
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExchangeShort
        '
        Me.tlptender.SetColumnSpan(Me.txtExchangeShort, 2)
        Me.txtExchangeShort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtExchangeShort.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExchangeShort.Location = New System.Drawing.Point(203, 174)
        Me.txtExchangeShort.Name = "txtExchangeShort"
        Me.txtExchangeShort.Size = New System.Drawing.Size(327, 29)
        Me.txtExchangeShort.TabIndex = 1
        Me.txtExchangeShort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbWalletsNo
        '
        Me.cmbWalletsNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.cmbWalletsNo.DecimalPlaces = 0
        Me.cmbWalletsNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbWalletsNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.cmbWalletsNo.FocusForeColor = System.Drawing.Color.Black
        Me.cmbWalletsNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.cmbWalletsNo.ForeColor = System.Drawing.Color.Silver
        Me.cmbWalletsNo.InlineText = "Wallet Name"
        Me.cmbWalletsNo.IsNegativeAllowed = False
        Me.cmbWalletsNo.Location = New System.Drawing.Point(103, 275)
        Me.cmbWalletsNo.MaxLines = 0R
        Me.cmbWalletsNo.MaxValue = 0R
        Me.cmbWalletsNo.MinValue = 0R
        Me.cmbWalletsNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbWalletsNo.Name = "cmbWalletsNo"
        Me.cmbWalletsNo.ShowSearchButton = False
        Me.cmbWalletsNo.Size = New System.Drawing.Size(94, 30)
        Me.cmbWalletsNo.SuppressNavigation = False
        Me.cmbWalletsNo.TabIndex = 6675
        Me.cmbWalletsNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'cmbCouponsNo
        '
        Me.cmbCouponsNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.cmbCouponsNo.DecimalPlaces = 0
        Me.cmbCouponsNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCouponsNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.cmbCouponsNo.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCouponsNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.cmbCouponsNo.ForeColor = System.Drawing.Color.Silver
        Me.cmbCouponsNo.InlineText = "Food Coupon Nos"
        Me.cmbCouponsNo.IsNegativeAllowed = False
        Me.cmbCouponsNo.Location = New System.Drawing.Point(103, 310)
        Me.cmbCouponsNo.MaxLines = 0R
        Me.cmbCouponsNo.MaxValue = 0R
        Me.cmbCouponsNo.MinValue = 0R
        Me.cmbCouponsNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCouponsNo.Name = "cmbCouponsNo"
        Me.cmbCouponsNo.ShowSearchButton = False
        Me.cmbCouponsNo.Size = New System.Drawing.Size(94, 30)
        Me.cmbCouponsNo.SuppressNavigation = False
        Me.cmbCouponsNo.TabIndex = 6676
        Me.cmbCouponsNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'cmbCreditNo
        '
        Me.cmbCreditNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.cmbCreditNo.DecimalPlaces = 0
        Me.cmbCreditNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCreditNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.cmbCreditNo.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCreditNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.cmbCreditNo.ForeColor = System.Drawing.Color.Silver
        Me.cmbCreditNo.InlineText = "Reference No if any"
        Me.cmbCreditNo.IsNegativeAllowed = False
        Me.cmbCreditNo.Location = New System.Drawing.Point(103, 345)
        Me.cmbCreditNo.MaxLines = 0R
        Me.cmbCreditNo.MaxValue = 0R
        Me.cmbCreditNo.MinValue = 0R
        Me.cmbCreditNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCreditNo.Name = "cmbCreditNo"
        Me.cmbCreditNo.ShowSearchButton = False
        Me.cmbCreditNo.Size = New System.Drawing.Size(94, 30)
        Me.cmbCreditNo.SuppressNavigation = False
        Me.cmbCreditNo.TabIndex = 6677
        Me.cmbCreditNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        Me.cmbCreditNo.Visible = False
        '
        'cmbChequeNo
        '
        Me.cmbChequeNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.cmbChequeNo.DecimalPlaces = 0
        Me.cmbChequeNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbChequeNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.cmbChequeNo.FocusForeColor = System.Drawing.Color.Black
        Me.cmbChequeNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.cmbChequeNo.ForeColor = System.Drawing.Color.Silver
        Me.cmbChequeNo.InlineText = "Cheque No"
        Me.cmbChequeNo.IsNegativeAllowed = False
        Me.cmbChequeNo.Location = New System.Drawing.Point(103, 380)
        Me.cmbChequeNo.MaxLines = 0R
        Me.cmbChequeNo.MaxValue = 0R
        Me.cmbChequeNo.MinValue = 0R
        Me.cmbChequeNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbChequeNo.Name = "cmbChequeNo"
        Me.cmbChequeNo.ShowSearchButton = False
        Me.cmbChequeNo.Size = New System.Drawing.Size(94, 30)
        Me.cmbChequeNo.SuppressNavigation = False
        Me.cmbChequeNo.TabIndex = 6678
        Me.cmbChequeNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'cmbBankTransferNo
        '
        Me.cmbBankTransferNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.cmbBankTransferNo.DecimalPlaces = 0
        Me.cmbBankTransferNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBankTransferNo.FocusBackColor = System.Drawing.Color.Aquamarine
        Me.cmbBankTransferNo.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBankTransferNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.cmbBankTransferNo.ForeColor = System.Drawing.Color.Silver
        Me.cmbBankTransferNo.InlineText = "TXN No"
        Me.cmbBankTransferNo.IsNegativeAllowed = False
        Me.cmbBankTransferNo.Location = New System.Drawing.Point(103, 415)
        Me.cmbBankTransferNo.MaxLines = 0R
        Me.cmbBankTransferNo.MaxValue = 0R
        Me.cmbBankTransferNo.MinValue = 0R
        Me.cmbBankTransferNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbBankTransferNo.Name = "cmbBankTransferNo"
        Me.cmbBankTransferNo.ShowSearchButton = False
        Me.cmbBankTransferNo.Size = New System.Drawing.Size(94, 30)
        Me.cmbBankTransferNo.SuppressNavigation = False
        Me.cmbBankTransferNo.TabIndex = 6679
        Me.cmbBankTransferNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'tlpToolBar
        '
        Me.tlpToolBar.ColumnCount = 3
        Me.tlptender.SetColumnSpan(Me.tlpToolBar, 4)
        Me.tlpToolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpToolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpToolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpToolBar.Controls.Add(Me.btnNUmberPad, 2, 0)
        Me.tlpToolBar.Controls.Add(Me.btnCurrency, 0, 0)
        Me.tlpToolBar.Controls.Add(Me.btnSettings, 1, 0)
        Me.tlpToolBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpToolBar.Location = New System.Drawing.Point(3, 3)
        Me.tlpToolBar.Name = "tlpToolBar"
        Me.tlpToolBar.RowCount = 1
        Me.tlpToolBar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpToolBar.Size = New System.Drawing.Size(527, 39)
        Me.tlpToolBar.TabIndex = 6680
        '
        'btnNUmberPad
        '
        Me.btnNUmberPad.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnNUmberPad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNUmberPad.FlatAppearance.BorderSize = 0
        Me.btnNUmberPad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNUmberPad.Image = CType(resources.GetObject("btnNUmberPad.Image"), System.Drawing.Image)
        Me.btnNUmberPad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNUmberPad.Location = New System.Drawing.Point(353, 3)
        Me.btnNUmberPad.Name = "btnNUmberPad"
        Me.btnNUmberPad.Size = New System.Drawing.Size(171, 33)
        Me.btnNUmberPad.TabIndex = 63
        Me.btnNUmberPad.Text = "Num Pad"
        Me.btnNUmberPad.UseVisualStyleBackColor = False
        '
        'btnCurrency
        '
        Me.btnCurrency.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCurrency.FlatAppearance.BorderSize = 0
        Me.btnCurrency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCurrency.Image = CType(resources.GetObject("btnCurrency.Image"), System.Drawing.Image)
        Me.btnCurrency.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCurrency.Location = New System.Drawing.Point(3, 3)
        Me.btnCurrency.Name = "btnCurrency"
        Me.btnCurrency.Size = New System.Drawing.Size(169, 33)
        Me.btnCurrency.TabIndex = 61
        Me.btnCurrency.Text = "Currency"
        Me.btnCurrency.UseVisualStyleBackColor = False
        '
        'btnSettings
        '
        Me.btnSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSettings.FlatAppearance.BorderSize = 0
        Me.btnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSettings.Location = New System.Drawing.Point(178, 3)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(169, 33)
        Me.btnSettings.TabIndex = 62
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = False
        '
        'txtPayableAmount
        '
        Me.txtPayableAmount.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtPayableAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlptender.SetColumnSpan(Me.txtPayableAmount, 2)
        Me.txtPayableAmount.DisableRightButtonSwap = False
        Me.txtPayableAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPayableAmount.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayableAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPayableAmount.Location = New System.Drawing.Point(203, 112)
        Me.txtPayableAmount.Name = "txtPayableAmount"
        Me.txtPayableAmount.SecondaryText = Nothing
        Me.txtPayableAmount.Size = New System.Drawing.Size(327, 27)
        Me.txtPayableAmount.TabIndex = 556
        Me.txtPayableAmount.Text = "00.00"
        Me.txtPayableAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblpayableAmount
        '
        Me.lblpayableAmount.AutoSize = True
        Me.tlptender.SetColumnSpan(Me.lblpayableAmount, 2)
        Me.lblpayableAmount.DisableRightButtonSwap = False
        Me.lblpayableAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblpayableAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpayableAmount.Location = New System.Drawing.Point(3, 112)
        Me.lblpayableAmount.Name = "lblpayableAmount"
        Me.lblpayableAmount.SecondaryText = Nothing
        Me.lblpayableAmount.Size = New System.Drawing.Size(194, 27)
        Me.lblpayableAmount.TabIndex = 6681
        Me.lblpayableAmount.Text = "Balance Cash Payable"
        Me.lblpayableAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblcardLabel
        '
        Me.lblcardLabel.AutoSize = True
        Me.lblcardLabel.DisableRightButtonSwap = False
        Me.lblcardLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblcardLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcardLabel.Location = New System.Drawing.Point(3, 237)
        Me.lblcardLabel.Name = "lblcardLabel"
        Me.lblcardLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.lblcardLabel.SecondaryText = Nothing
        Me.lblcardLabel.Size = New System.Drawing.Size(94, 35)
        Me.lblcardLabel.TabIndex = 6684
        Me.lblcardLabel.Text = "CARD [F3]"
        Me.lblcardLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWalletLabel
        '
        Me.lblWalletLabel.AutoSize = True
        Me.lblWalletLabel.DisableRightButtonSwap = False
        Me.lblWalletLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWalletLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWalletLabel.Location = New System.Drawing.Point(3, 272)
        Me.lblWalletLabel.Name = "lblWalletLabel"
        Me.lblWalletLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.lblWalletLabel.SecondaryText = Nothing
        Me.lblWalletLabel.Size = New System.Drawing.Size(94, 35)
        Me.lblWalletLabel.TabIndex = 6685
        Me.lblWalletLabel.Text = "Wallet[F4]"
        Me.lblWalletLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCouponLabel
        '
        Me.lblCouponLabel.AutoSize = True
        Me.lblCouponLabel.DisableRightButtonSwap = False
        Me.lblCouponLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCouponLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCouponLabel.Location = New System.Drawing.Point(3, 307)
        Me.lblCouponLabel.Name = "lblCouponLabel"
        Me.lblCouponLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.lblCouponLabel.SecondaryText = Nothing
        Me.lblCouponLabel.Size = New System.Drawing.Size(94, 35)
        Me.lblCouponLabel.TabIndex = 6686
        Me.lblCouponLabel.Text = "Coupon"
        Me.lblCouponLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditLabel
        '
        Me.lblCreditLabel.AutoSize = True
        Me.lblCreditLabel.DisableRightButtonSwap = False
        Me.lblCreditLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCreditLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLabel.Location = New System.Drawing.Point(3, 342)
        Me.lblCreditLabel.Name = "lblCreditLabel"
        Me.lblCreditLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.lblCreditLabel.SecondaryText = Nothing
        Me.lblCreditLabel.Size = New System.Drawing.Size(94, 35)
        Me.lblCreditLabel.TabIndex = 6687
        Me.lblCreditLabel.Text = "Credit"
        Me.lblCreditLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChequeLabel
        '
        Me.lblChequeLabel.AutoSize = True
        Me.lblChequeLabel.DisableRightButtonSwap = False
        Me.lblChequeLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChequeLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequeLabel.Location = New System.Drawing.Point(3, 377)
        Me.lblChequeLabel.Name = "lblChequeLabel"
        Me.lblChequeLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.lblChequeLabel.SecondaryText = Nothing
        Me.lblChequeLabel.Size = New System.Drawing.Size(94, 35)
        Me.lblChequeLabel.TabIndex = 6688
        Me.lblChequeLabel.Text = "Cheque"
        Me.lblChequeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel2.Controls.Add(Me.BtnClose)
        Me.FlowLayoutPanel2.Controls.Add(Me.Pcard)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 342)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(319, 50)
        Me.FlowLayoutPanel2.TabIndex = 6668
        '
        'lblBillAmount
        '
        Me.lblBillAmount.AutoSize = True
        Me.lblBillAmount.DisableRightButtonSwap = False
        Me.lblBillAmount.Location = New System.Drawing.Point(338, 347)
        Me.lblBillAmount.Name = "lblBillAmount"
        Me.lblBillAmount.SecondaryText = Nothing
        Me.lblBillAmount.Size = New System.Drawing.Size(23, 28)
        Me.lblBillAmount.TabIndex = 6673
        Me.lblBillAmount.Text = "0"
        Me.lblBillAmount.Visible = False
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.Location = New System.Drawing.Point(343, 271)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(23, 28)
        Me.lblBalance.TabIndex = 6674
        Me.lblBalance.Text = "0"
        Me.lblBalance.Visible = False
        '
        'flpCurrency
        '
        Me.flpCurrency.Controls.Add(Me.tlpUSD)
        Me.flpCurrency.Controls.Add(Me.tlpSAR)
        Me.flpCurrency.Controls.Add(Me.tlpBHD)
        Me.flpCurrency.Controls.Add(Me.tlpAED)
        Me.flpCurrency.Controls.Add(Me.tlpKWD)
        Me.flpCurrency.Controls.Add(Me.tlpOMR)
        Me.flpCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpCurrency.Location = New System.Drawing.Point(3, 3)
        Me.flpCurrency.Name = "flpCurrency"
        Me.flpCurrency.Size = New System.Drawing.Size(343, 339)
        Me.flpCurrency.TabIndex = 6669
        '
        'tlpUSD
        '
        Me.tlpUSD.ColumnCount = 1
        Me.tlpUSD.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUSD.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.tlpUSD.Controls.Add(Me.PictureBox1, 0, 1)
        Me.tlpUSD.Controls.Add(Me.txtUSD, 0, 2)
        Me.tlpUSD.Controls.Add(Me.lblUSDExchange, 0, 3)
        Me.tlpUSD.Location = New System.Drawing.Point(3, 3)
        Me.tlpUSD.Name = "tlpUSD"
        Me.tlpUSD.RowCount = 4
        Me.tlpUSD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUSD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpUSD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpUSD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tlpUSD.Size = New System.Drawing.Size(108, 157)
        Me.tlpUSD.TabIndex = 0
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS3.TabIndex = 0
        Me.LabelDCS3.Text = "USD"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'txtUSD
        '
        Me.txtUSD.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtUSD.DecimalPlaces = 0
        Me.txtUSD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUSD.FocusBackColor = System.Drawing.Color.White
        Me.txtUSD.FocusForeColor = System.Drawing.Color.Black
        Me.txtUSD.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtUSD.ForeColor = System.Drawing.Color.Silver
        Me.txtUSD.InlineText = Nothing
        Me.txtUSD.IsNegativeAllowed = False
        Me.txtUSD.Location = New System.Drawing.Point(3, 105)
        Me.txtUSD.MaxLines = 0R
        Me.txtUSD.MaxValue = 0R
        Me.txtUSD.MinValue = 0R
        Me.txtUSD.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUSD.Name = "txtUSD"
        Me.txtUSD.ShowSearchButton = False
        Me.txtUSD.Size = New System.Drawing.Size(102, 30)
        Me.txtUSD.SuppressNavigation = False
        Me.txtUSD.TabIndex = 2
        Me.txtUSD.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'lblUSDExchange
        '
        Me.lblUSDExchange.AutoSize = True
        Me.lblUSDExchange.DisableRightButtonSwap = False
        Me.lblUSDExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUSDExchange.Location = New System.Drawing.Point(3, 136)
        Me.lblUSDExchange.Name = "lblUSDExchange"
        Me.lblUSDExchange.SecondaryText = Nothing
        Me.lblUSDExchange.Size = New System.Drawing.Size(102, 21)
        Me.lblUSDExchange.TabIndex = 3
        Me.lblUSDExchange.Text = "00.00"
        Me.lblUSDExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpSAR
        '
        Me.tlpSAR.ColumnCount = 1
        Me.tlpSAR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSAR.Controls.Add(Me.lblSARExchange, 0, 3)
        Me.tlpSAR.Controls.Add(Me.LabelDCS4, 0, 0)
        Me.tlpSAR.Controls.Add(Me.PictureBox2, 0, 1)
        Me.tlpSAR.Controls.Add(Me.txtSAR, 0, 2)
        Me.tlpSAR.Location = New System.Drawing.Point(117, 3)
        Me.tlpSAR.Name = "tlpSAR"
        Me.tlpSAR.RowCount = 4
        Me.tlpSAR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSAR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpSAR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpSAR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tlpSAR.Size = New System.Drawing.Size(108, 157)
        Me.tlpSAR.TabIndex = 1
        '
        'lblSARExchange
        '
        Me.lblSARExchange.AutoSize = True
        Me.lblSARExchange.DisableRightButtonSwap = False
        Me.lblSARExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSARExchange.Location = New System.Drawing.Point(3, 136)
        Me.lblSARExchange.Name = "lblSARExchange"
        Me.lblSARExchange.SecondaryText = Nothing
        Me.lblSARExchange.Size = New System.Drawing.Size(102, 21)
        Me.lblSARExchange.TabIndex = 4
        Me.lblSARExchange.Text = "00.00"
        Me.lblSARExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS4.TabIndex = 0
        Me.LabelDCS4.Text = "SAR"
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'txtSAR
        '
        Me.txtSAR.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtSAR.DecimalPlaces = 0
        Me.txtSAR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSAR.FocusBackColor = System.Drawing.Color.White
        Me.txtSAR.FocusForeColor = System.Drawing.Color.Black
        Me.txtSAR.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSAR.ForeColor = System.Drawing.Color.Silver
        Me.txtSAR.InlineText = Nothing
        Me.txtSAR.IsNegativeAllowed = False
        Me.txtSAR.Location = New System.Drawing.Point(3, 105)
        Me.txtSAR.MaxLines = 0R
        Me.txtSAR.MaxValue = 0R
        Me.txtSAR.MinValue = 0R
        Me.txtSAR.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSAR.Name = "txtSAR"
        Me.txtSAR.ShowSearchButton = False
        Me.txtSAR.Size = New System.Drawing.Size(102, 30)
        Me.txtSAR.SuppressNavigation = False
        Me.txtSAR.TabIndex = 2
        Me.txtSAR.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'tlpBHD
        '
        Me.tlpBHD.ColumnCount = 1
        Me.tlpBHD.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBHD.Controls.Add(Me.lblBHDExchange, 0, 3)
        Me.tlpBHD.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.tlpBHD.Controls.Add(Me.PictureBox3, 0, 1)
        Me.tlpBHD.Controls.Add(Me.txtBHD, 0, 2)
        Me.tlpBHD.Location = New System.Drawing.Point(231, 3)
        Me.tlpBHD.Name = "tlpBHD"
        Me.tlpBHD.RowCount = 4
        Me.tlpBHD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBHD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpBHD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpBHD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tlpBHD.Size = New System.Drawing.Size(108, 157)
        Me.tlpBHD.TabIndex = 2
        '
        'lblBHDExchange
        '
        Me.lblBHDExchange.AutoSize = True
        Me.lblBHDExchange.DisableRightButtonSwap = False
        Me.lblBHDExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBHDExchange.Location = New System.Drawing.Point(3, 131)
        Me.lblBHDExchange.Name = "lblBHDExchange"
        Me.lblBHDExchange.SecondaryText = Nothing
        Me.lblBHDExchange.Size = New System.Drawing.Size(102, 26)
        Me.lblBHDExchange.TabIndex = 4
        Me.lblBHDExchange.Text = "00.00"
        Me.lblBHDExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS5.TabIndex = 0
        Me.LabelDCS5.Text = "BHD"
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'txtBHD
        '
        Me.txtBHD.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtBHD.DecimalPlaces = 0
        Me.txtBHD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBHD.FocusBackColor = System.Drawing.Color.White
        Me.txtBHD.FocusForeColor = System.Drawing.Color.Black
        Me.txtBHD.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBHD.ForeColor = System.Drawing.Color.Silver
        Me.txtBHD.InlineText = Nothing
        Me.txtBHD.IsNegativeAllowed = False
        Me.txtBHD.Location = New System.Drawing.Point(3, 105)
        Me.txtBHD.MaxLines = 0R
        Me.txtBHD.MaxValue = 0R
        Me.txtBHD.MinValue = 0R
        Me.txtBHD.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBHD.Name = "txtBHD"
        Me.txtBHD.ShowSearchButton = False
        Me.txtBHD.Size = New System.Drawing.Size(102, 30)
        Me.txtBHD.SuppressNavigation = False
        Me.txtBHD.TabIndex = 2
        Me.txtBHD.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'tlpAED
        '
        Me.tlpAED.ColumnCount = 1
        Me.tlpAED.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAED.Controls.Add(Me.lblAEDExchange, 0, 3)
        Me.tlpAED.Controls.Add(Me.LabelDCS6, 0, 0)
        Me.tlpAED.Controls.Add(Me.PictureBox4, 0, 1)
        Me.tlpAED.Controls.Add(Me.txtAED, 0, 2)
        Me.tlpAED.Location = New System.Drawing.Point(3, 166)
        Me.tlpAED.Name = "tlpAED"
        Me.tlpAED.RowCount = 4
        Me.tlpAED.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAED.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpAED.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpAED.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tlpAED.Size = New System.Drawing.Size(108, 157)
        Me.tlpAED.TabIndex = 3
        '
        'lblAEDExchange
        '
        Me.lblAEDExchange.AutoSize = True
        Me.lblAEDExchange.DisableRightButtonSwap = False
        Me.lblAEDExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAEDExchange.Location = New System.Drawing.Point(3, 131)
        Me.lblAEDExchange.Name = "lblAEDExchange"
        Me.lblAEDExchange.SecondaryText = Nothing
        Me.lblAEDExchange.Size = New System.Drawing.Size(102, 26)
        Me.lblAEDExchange.TabIndex = 4
        Me.lblAEDExchange.Text = "00.00"
        Me.lblAEDExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS6.TabIndex = 0
        Me.LabelDCS6.Text = "AED"
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'txtAED
        '
        Me.txtAED.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtAED.DecimalPlaces = 0
        Me.txtAED.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAED.FocusBackColor = System.Drawing.Color.White
        Me.txtAED.FocusForeColor = System.Drawing.Color.Black
        Me.txtAED.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAED.ForeColor = System.Drawing.Color.Silver
        Me.txtAED.InlineText = Nothing
        Me.txtAED.IsNegativeAllowed = False
        Me.txtAED.Location = New System.Drawing.Point(3, 105)
        Me.txtAED.MaxLines = 0R
        Me.txtAED.MaxValue = 0R
        Me.txtAED.MinValue = 0R
        Me.txtAED.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAED.Name = "txtAED"
        Me.txtAED.ShowSearchButton = False
        Me.txtAED.Size = New System.Drawing.Size(102, 30)
        Me.txtAED.SuppressNavigation = False
        Me.txtAED.TabIndex = 2
        Me.txtAED.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'tlpKWD
        '
        Me.tlpKWD.ColumnCount = 1
        Me.tlpKWD.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpKWD.Controls.Add(Me.lblKWDExchange, 0, 3)
        Me.tlpKWD.Controls.Add(Me.LabelDCS7, 0, 0)
        Me.tlpKWD.Controls.Add(Me.PictureBox5, 0, 1)
        Me.tlpKWD.Controls.Add(Me.txtKWD, 0, 2)
        Me.tlpKWD.Location = New System.Drawing.Point(117, 166)
        Me.tlpKWD.Name = "tlpKWD"
        Me.tlpKWD.RowCount = 4
        Me.tlpKWD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpKWD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpKWD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpKWD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.tlpKWD.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpKWD.Size = New System.Drawing.Size(108, 157)
        Me.tlpKWD.TabIndex = 4
        '
        'lblKWDExchange
        '
        Me.lblKWDExchange.AutoSize = True
        Me.lblKWDExchange.DisableRightButtonSwap = False
        Me.lblKWDExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKWDExchange.Location = New System.Drawing.Point(3, 131)
        Me.lblKWDExchange.Name = "lblKWDExchange"
        Me.lblKWDExchange.SecondaryText = Nothing
        Me.lblKWDExchange.Size = New System.Drawing.Size(102, 26)
        Me.lblKWDExchange.TabIndex = 4
        Me.lblKWDExchange.Text = "00.00"
        Me.lblKWDExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS7.TabIndex = 0
        Me.LabelDCS7.Text = "KWD"
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox5.TabIndex = 1
        Me.PictureBox5.TabStop = False
        '
        'txtKWD
        '
        Me.txtKWD.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtKWD.DecimalPlaces = 0
        Me.txtKWD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKWD.FocusBackColor = System.Drawing.Color.White
        Me.txtKWD.FocusForeColor = System.Drawing.Color.Black
        Me.txtKWD.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtKWD.ForeColor = System.Drawing.Color.Silver
        Me.txtKWD.InlineText = Nothing
        Me.txtKWD.IsNegativeAllowed = False
        Me.txtKWD.Location = New System.Drawing.Point(3, 105)
        Me.txtKWD.MaxLines = 0R
        Me.txtKWD.MaxValue = 0R
        Me.txtKWD.MinValue = 0R
        Me.txtKWD.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtKWD.Name = "txtKWD"
        Me.txtKWD.ShowSearchButton = False
        Me.txtKWD.Size = New System.Drawing.Size(102, 30)
        Me.txtKWD.SuppressNavigation = False
        Me.txtKWD.TabIndex = 2
        Me.txtKWD.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'tlpOMR
        '
        Me.tlpOMR.ColumnCount = 1
        Me.tlpOMR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOMR.Controls.Add(Me.lblOMRExchange, 0, 3)
        Me.tlpOMR.Controls.Add(Me.LabelDCS8, 0, 0)
        Me.tlpOMR.Controls.Add(Me.PictureBox6, 0, 1)
        Me.tlpOMR.Controls.Add(Me.txtOMR, 0, 2)
        Me.tlpOMR.Location = New System.Drawing.Point(231, 166)
        Me.tlpOMR.Name = "tlpOMR"
        Me.tlpOMR.RowCount = 4
        Me.tlpOMR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpOMR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpOMR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpOMR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.tlpOMR.Size = New System.Drawing.Size(108, 157)
        Me.tlpOMR.TabIndex = 5
        '
        'lblOMRExchange
        '
        Me.lblOMRExchange.AutoSize = True
        Me.lblOMRExchange.DisableRightButtonSwap = False
        Me.lblOMRExchange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOMRExchange.Location = New System.Drawing.Point(3, 131)
        Me.lblOMRExchange.Name = "lblOMRExchange"
        Me.lblOMRExchange.SecondaryText = Nothing
        Me.lblOMRExchange.Size = New System.Drawing.Size(102, 26)
        Me.lblOMRExchange.TabIndex = 4
        Me.lblOMRExchange.Text = "00.00"
        Me.lblOMRExchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(102, 20)
        Me.LabelDCS8.TabIndex = 0
        Me.LabelDCS8.Text = "OMR"
        '
        'PictureBox6
        '
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(3, 23)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(102, 76)
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'txtOMR
        '
        Me.txtOMR.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.txtOMR.DecimalPlaces = 0
        Me.txtOMR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOMR.FocusBackColor = System.Drawing.Color.White
        Me.txtOMR.FocusForeColor = System.Drawing.Color.Black
        Me.txtOMR.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOMR.ForeColor = System.Drawing.Color.Silver
        Me.txtOMR.InlineText = Nothing
        Me.txtOMR.IsNegativeAllowed = False
        Me.txtOMR.Location = New System.Drawing.Point(3, 105)
        Me.txtOMR.MaxLines = 0R
        Me.txtOMR.MaxValue = 0R
        Me.txtOMR.MinValue = 0R
        Me.txtOMR.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOMR.Name = "txtOMR"
        Me.txtOMR.ShowSearchButton = False
        Me.txtOMR.Size = New System.Drawing.Size(102, 30)
        Me.txtOMR.SuppressNavigation = False
        Me.txtOMR.TabIndex = 2
        Me.txtOMR.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(542, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(357, 387)
        Me.TabControl1.TabIndex = 6670
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tlpNumericPad)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(349, 345)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.flpCurrency)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(349, 345)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.tlpAdvanced)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(349, 345)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'frmcashDesk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 28.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 395)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.lblBillAmount)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmcashDesk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CashDesk"
        Me.tlpAdvanced.ResumeLayout(False)
        Me.tlpAdvanced.PerformLayout()
        CType(Me.Pcard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpNumericPad.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.tlptender.ResumeLayout(False)
        Me.tlptender.PerformLayout()
        Me.tlpToolBar.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.flpCurrency.ResumeLayout(False)
        Me.tlpUSD.ResumeLayout(False)
        Me.tlpUSD.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpSAR.ResumeLayout(False)
        Me.tlpSAR.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBHD.ResumeLayout(False)
        Me.tlpBHD.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpAED.ResumeLayout(False)
        Me.tlpAED.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpKWD.ResumeLayout(False)
        Me.tlpKWD.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpOMR.ResumeLayout(False)
        Me.tlpOMR.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
