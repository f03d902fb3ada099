Partial Class frmItemBatch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtSerialNo3 = New DCSCustomControls.TextBoxDCS()
        Me.txtSerialNo2 = New DCSCustomControls.TextBoxDCS()
        Me.txtSerielNo1 = New DCSCustomControls.TextBoxDCS()
        Me.txtConversion = New DCSCustomControls.TextBoxDCS()
        Me.lblSerialNo3 = New DCSCustomControls.LabelDCS()
        Me.lblBatchCode = New DCSCustomControls.LabelDCS()
        Me.lblUnit = New DCSCustomControls.LabelDCS()
        Me.lblConversion = New DCSCustomControls.LabelDCS()
        Me.lblSerialNo1 = New DCSCustomControls.LabelDCS()
        Me.lblSerialNo2 = New DCSCustomControls.LabelDCS()
        Me.txtBatchCode = New DCSCustomControls.TextBoxDCS()
        Me.dtpExpiry = New DCSCustomControls.DateTimePickerDCS()
        Me.lblExpiryDate = New DCSCustomControls.LabelDCS()
        Me.cmbUnit = New DCSCustomControls.ComboBoxDCS()
        Me.txtSRatePer2 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRatePer1 = New DCSCustomControls.TextBoxDCS()
        Me.cmbPrate = New DCSCustomControls.ComboBoxDCS()
        Me.txtMRPPer = New DCSCustomControls.TextBoxDCS()
        Me.txtSRatePer4 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRate4 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRatePer5 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRate5 = New DCSCustomControls.TextBoxDCS()
        Me.lblPer = New DCSCustomControls.LabelDCS()
        Me.lblItemRates = New DCSCustomControls.LabelDCS()
        Me.txtSRatePer3 = New DCSCustomControls.TextBoxDCS()
        Me.txtPrate = New DCSCustomControls.TextBoxDCS()
        Me.txtCrate = New DCSCustomControls.TextBoxDCS()
        Me.txtSRate1 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRate2 = New DCSCustomControls.TextBoxDCS()
        Me.txtSRate3 = New DCSCustomControls.TextBoxDCS()
        Me.txtMRP = New DCSCustomControls.TextBoxDCS()
        Me.lblItemName = New DCSCustomControls.LabelDCS()
        Me.lblItemCode = New DCSCustomControls.LabelDCS()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblExpiry = New DCSCustomControls.LabelDCS()
        Me.lblbatchMode = New DCSCustomControls.LabelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.pnlPieceRates = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblPrate = New DCSCustomControls.LabelDCS()
        Me.lblCrate = New DCSCustomControls.LabelDCS()
        Me.lblMRP = New DCSCustomControls.LabelDCS()
        Me.lblSRate1 = New DCSCustomControls.LabelDCS()
        Me.lblSRate2 = New DCSCustomControls.LabelDCS()
        Me.lblSRate3 = New DCSCustomControls.LabelDCS()
        Me.lblSRate4 = New DCSCustomControls.LabelDCS()
        Me.lblSRate5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.txtTaxInclusiveRate = New DCSCustomControls.LabelDCS()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.btnBatch = New System.Windows.Forms.Button()
        Me.panelbatch = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblSearch = New DCSCustomControls.LabelDCS()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpPiece = New System.Windows.Forms.TabPage()
        Me.tbpPacket = New System.Windows.Forms.TabPage()
        Me.pnlPacketRates = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtPacketSrate5Per = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate4Per = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate2Per = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketPer = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate3Per = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate5 = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate1Per = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate4 = New DCSCustomControls.TextBoxDCS()
        Me.lblPacketItemRates = New DCSCustomControls.LabelDCS()
        Me.lblPacketPricelistper = New DCSCustomControls.LabelDCS()
        Me.txtPacketMRP = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate3 = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate2 = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketSrate1 = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketCrate = New DCSCustomControls.TextBoxDCS()
        Me.txtPacketPrate = New DCSCustomControls.TextBoxDCS()
        Me.cmbPacketPriceListPer = New DCSCustomControls.ComboBoxDCS()
        Me.lblPacketPRATE = New DCSCustomControls.LabelDCS()
        Me.lblPacketCRate = New DCSCustomControls.LabelDCS()
        Me.lblPacketMRP = New DCSCustomControls.LabelDCS()
        Me.lblPacketSRate1 = New DCSCustomControls.LabelDCS()
        Me.lblPacketSarte2 = New DCSCustomControls.LabelDCS()
        Me.lblPacketSarte3 = New DCSCustomControls.LabelDCS()
        Me.lblPacketSarte4 = New DCSCustomControls.LabelDCS()
        Me.lblPacketSrate5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.txtTaxInclusiveRatePacket = New DCSCustomControls.LabelDCS()
        Me.pnlPacketBatch = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblPacketbatchCode = New DCSCustomControls.LabelDCS()
        Me.lblPacketUnit = New DCSCustomControls.LabelDCS()
        Me.txtPacketBatchCode = New DCSCustomControls.TextBoxDCS()
        Me.cmbPacketUnit = New DCSCustomControls.ComboBoxDCS()
        Me.lblPacketConversion = New DCSCustomControls.LabelDCS()
        Me.txtPacketConversion = New DCSCustomControls.TextBoxDCS()
        Me.chkAutoCalculate = New System.Windows.Forms.CheckBox()
        Me.tbpBox = New System.Windows.Forms.TabPage()
        Me.pnlRateBox = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtBoxSrate5Per = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate4Per = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate2Per = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxMRPPer = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate3Per = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate5 = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate1Per = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate4 = New DCSCustomControls.TextBoxDCS()
        Me.lblBoxItemRates = New DCSCustomControls.LabelDCS()
        Me.lblPriceListPer = New DCSCustomControls.LabelDCS()
        Me.txtBoxMRP = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate3 = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate2 = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxSrate1 = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxCrate = New DCSCustomControls.TextBoxDCS()
        Me.txtBoxPrate = New DCSCustomControls.TextBoxDCS()
        Me.cmbBoxPriceliSt = New DCSCustomControls.ComboBoxDCS()
        Me.lblBoxPrate = New DCSCustomControls.LabelDCS()
        Me.lblBoxCrate = New DCSCustomControls.LabelDCS()
        Me.lblBoxMRP = New DCSCustomControls.LabelDCS()
        Me.lblBoxSrate1 = New DCSCustomControls.LabelDCS()
        Me.lblBoxSrate2 = New DCSCustomControls.LabelDCS()
        Me.lblBoxSrate3 = New DCSCustomControls.LabelDCS()
        Me.lblBoxSrate4 = New DCSCustomControls.LabelDCS()
        Me.lblBoxSrate5 = New DCSCustomControls.LabelDCS()
        Me.txtTaxInclusiveRateBox = New DCSCustomControls.LabelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.pnlBoxBatch = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBoxBatchCode = New DCSCustomControls.LabelDCS()
        Me.lblBoxUnit = New DCSCustomControls.LabelDCS()
        Me.txtBoxBatchCode = New DCSCustomControls.TextBoxDCS()
        Me.cmbBoxUnit = New DCSCustomControls.ComboBoxDCS()
        Me.lblBoxConversion = New DCSCustomControls.LabelDCS()
        Me.txtBoxConversion = New DCSCustomControls.TextBoxDCS()
        Me.chkBoxAutocalculate = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.DGVsearch = New System.Windows.Forms.DataGridView()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblBatchUniquePiece = New DCSCustomControls.LabelDCS()
        Me.lblBatchUniquePacket = New DCSCustomControls.LabelDCS()
        Me.lblBatchUniqueBox = New DCSCustomControls.LabelDCS()
        Me.chkDeactive = New System.Windows.Forms.CheckBox()
        Me.dgvCostRates = New System.Windows.Forms.DataGridView()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.Panel1.SuspendLayout()
        Me.pnlPieceRates.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.panelbatch.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpPiece.SuspendLayout()
        Me.tbpPacket.SuspendLayout()
        Me.pnlPacketRates.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.pnlPacketBatch.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.tbpBox.SuspendLayout()
        Me.pnlRateBox.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.pnlBoxBatch.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCostRates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSerialNo3
        '
        Me.txtSerialNo3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtSerialNo3.DecimalPlaces = 0
        Me.txtSerialNo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerialNo3.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNo3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNo3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNo3.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNo3.InlineText = Nothing
        Me.txtSerialNo3.IsNegativeAllowed = False
        Me.txtSerialNo3.Location = New System.Drawing.Point(615, 33)
        Me.txtSerialNo3.MaxLength = 50
        Me.txtSerialNo3.MaxLines = 0R
        Me.txtSerialNo3.MaxValue = 0R
        Me.txtSerialNo3.MinValue = 0R
        Me.txtSerialNo3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNo3.Name = "txtSerialNo3"
        Me.txtSerialNo3.ShowSearchButton = False
        Me.txtSerialNo3.Size = New System.Drawing.Size(99, 30)
        Me.txtSerialNo3.SuppressNavigation = False
        Me.txtSerialNo3.TabIndex = 7
        Me.txtSerialNo3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSerialNo2
        '
        Me.txtSerialNo2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtSerialNo2.DecimalPlaces = 0
        Me.txtSerialNo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerialNo2.FocusBackColor = System.Drawing.Color.White
        Me.txtSerialNo2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerialNo2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerialNo2.ForeColor = System.Drawing.Color.Silver
        Me.txtSerialNo2.InlineText = Nothing
        Me.txtSerialNo2.IsNegativeAllowed = False
        Me.txtSerialNo2.Location = New System.Drawing.Point(513, 33)
        Me.txtSerialNo2.MaxLength = 50
        Me.txtSerialNo2.MaxLines = 0R
        Me.txtSerialNo2.MaxValue = 0R
        Me.txtSerialNo2.MinValue = 0R
        Me.txtSerialNo2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerialNo2.Name = "txtSerialNo2"
        Me.txtSerialNo2.ShowSearchButton = False
        Me.txtSerialNo2.Size = New System.Drawing.Size(96, 30)
        Me.txtSerialNo2.SuppressNavigation = False
        Me.txtSerialNo2.TabIndex = 6
        Me.txtSerialNo2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSerielNo1
        '
        Me.txtSerielNo1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtSerielNo1.DecimalPlaces = 0
        Me.txtSerielNo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSerielNo1.FocusBackColor = System.Drawing.Color.White
        Me.txtSerielNo1.FocusForeColor = System.Drawing.Color.Black
        Me.txtSerielNo1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSerielNo1.ForeColor = System.Drawing.Color.Silver
        Me.txtSerielNo1.InlineText = Nothing
        Me.txtSerielNo1.IsNegativeAllowed = False
        Me.txtSerielNo1.Location = New System.Drawing.Point(411, 33)
        Me.txtSerielNo1.MaxLength = 50
        Me.txtSerielNo1.MaxLines = 0R
        Me.txtSerielNo1.MaxValue = 0R
        Me.txtSerielNo1.MinValue = 0R
        Me.txtSerielNo1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerielNo1.Name = "txtSerielNo1"
        Me.txtSerielNo1.ShowSearchButton = False
        Me.txtSerielNo1.Size = New System.Drawing.Size(96, 30)
        Me.txtSerielNo1.SuppressNavigation = False
        Me.txtSerielNo1.TabIndex = 5
        Me.txtSerielNo1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtConversion
        '
        Me.txtConversion.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtConversion.DecimalPlaces = 2
        Me.txtConversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtConversion.Enabled = False
        Me.txtConversion.FocusBackColor = System.Drawing.Color.White
        Me.txtConversion.FocusForeColor = System.Drawing.Color.Black
        Me.txtConversion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtConversion.InlineText = Nothing
        Me.txtConversion.IsNegativeAllowed = False
        Me.txtConversion.Location = New System.Drawing.Point(207, 33)
        Me.txtConversion.MaxLength = 50
        Me.txtConversion.MaxLines = 0R
        Me.txtConversion.MaxValue = 0R
        Me.txtConversion.MinValue = 0R
        Me.txtConversion.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConversion.Name = "txtConversion"
        Me.txtConversion.ShowSearchButton = False
        Me.txtConversion.Size = New System.Drawing.Size(96, 30)
        Me.txtConversion.SuppressNavigation = False
        Me.txtConversion.TabIndex = 3
        Me.txtConversion.Text = "1"
        Me.txtConversion.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblSerialNo3
        '
        Me.lblSerialNo3.AutoSize = True
        Me.lblSerialNo3.DisableRightButtonSwap = False
        Me.lblSerialNo3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSerialNo3.Location = New System.Drawing.Point(615, 7)
        Me.lblSerialNo3.Name = "lblSerialNo3"
        Me.lblSerialNo3.SecondaryText = Nothing
        Me.lblSerialNo3.Size = New System.Drawing.Size(99, 23)
        Me.lblSerialNo3.TabIndex = 65
        Me.lblSerialNo3.Text = "SerialNo3"
        '
        'lblBatchCode
        '
        Me.lblBatchCode.AutoSize = True
        Me.lblBatchCode.DisableRightButtonSwap = False
        Me.lblBatchCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBatchCode.Location = New System.Drawing.Point(3, 7)
        Me.lblBatchCode.Name = "lblBatchCode"
        Me.lblBatchCode.SecondaryText = Nothing
        Me.lblBatchCode.Size = New System.Drawing.Size(96, 23)
        Me.lblBatchCode.TabIndex = 0
        Me.lblBatchCode.Text = "BatchCode"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.DisableRightButtonSwap = False
        Me.lblUnit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUnit.Location = New System.Drawing.Point(105, 7)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.SecondaryText = Nothing
        Me.lblUnit.Size = New System.Drawing.Size(96, 23)
        Me.lblUnit.TabIndex = 1
        Me.lblUnit.Text = "Unit"
        '
        'lblConversion
        '
        Me.lblConversion.AutoSize = True
        Me.lblConversion.DisableRightButtonSwap = False
        Me.lblConversion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblConversion.Location = New System.Drawing.Point(207, 7)
        Me.lblConversion.Name = "lblConversion"
        Me.lblConversion.SecondaryText = Nothing
        Me.lblConversion.Size = New System.Drawing.Size(96, 23)
        Me.lblConversion.TabIndex = 2
        Me.lblConversion.Text = "Conversion"
        '
        'lblSerialNo1
        '
        Me.lblSerialNo1.AutoSize = True
        Me.lblSerialNo1.DisableRightButtonSwap = False
        Me.lblSerialNo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSerialNo1.Location = New System.Drawing.Point(411, 7)
        Me.lblSerialNo1.Name = "lblSerialNo1"
        Me.lblSerialNo1.SecondaryText = Nothing
        Me.lblSerialNo1.Size = New System.Drawing.Size(96, 23)
        Me.lblSerialNo1.TabIndex = 4
        Me.lblSerialNo1.Text = "SerialNo1"
        '
        'lblSerialNo2
        '
        Me.lblSerialNo2.AutoSize = True
        Me.lblSerialNo2.DisableRightButtonSwap = False
        Me.lblSerialNo2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSerialNo2.Location = New System.Drawing.Point(513, 7)
        Me.lblSerialNo2.Name = "lblSerialNo2"
        Me.lblSerialNo2.SecondaryText = Nothing
        Me.lblSerialNo2.Size = New System.Drawing.Size(96, 23)
        Me.lblSerialNo2.TabIndex = 89
        Me.lblSerialNo2.Text = "SerialNo2"
        '
        'txtBatchCode
        '
        Me.txtBatchCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.PositiveNumbers
        Me.txtBatchCode.DecimalPlaces = 0
        Me.txtBatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBatchCode.FocusBackColor = System.Drawing.Color.White
        Me.txtBatchCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtBatchCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBatchCode.ForeColor = System.Drawing.Color.Silver
        Me.txtBatchCode.InlineText = Nothing
        Me.txtBatchCode.IsNegativeAllowed = False
        Me.txtBatchCode.Location = New System.Drawing.Point(3, 33)
        Me.txtBatchCode.MaxLength = 25
        Me.txtBatchCode.MaxLines = 0R
        Me.txtBatchCode.MaxValue = 0R
        Me.txtBatchCode.MinValue = 0R
        Me.txtBatchCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBatchCode.Name = "txtBatchCode"
        Me.txtBatchCode.ShowSearchButton = False
        Me.txtBatchCode.Size = New System.Drawing.Size(96, 30)
        Me.txtBatchCode.SuppressNavigation = True
        Me.txtBatchCode.TabIndex = 1
        Me.txtBatchCode.TabStop = False
        Me.txtBatchCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'dtpExpiry
        '
        Me.dtpExpiry.CustomFormat = "dd-MMM-yyyy"
        Me.dtpExpiry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpExpiry.FocusBackColor = System.Drawing.Color.White
        Me.dtpExpiry.FocusForeColor = System.Drawing.Color.Black
        Me.dtpExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpiry.Location = New System.Drawing.Point(309, 33)
        Me.dtpExpiry.Name = "dtpExpiry"
        Me.dtpExpiry.Size = New System.Drawing.Size(96, 29)
        Me.dtpExpiry.TabIndex = 4
        Me.dtpExpiry.Value = New Date(2017, 11, 3, 0, 0, 0, 0)
        Me.dtpExpiry.ValueFormatted = New Date(2017, 11, 3, 0, 0, 0, 0)
        '
        'lblExpiryDate
        '
        Me.lblExpiryDate.AutoSize = True
        Me.lblExpiryDate.DisableRightButtonSwap = False
        Me.lblExpiryDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblExpiryDate.Location = New System.Drawing.Point(309, 0)
        Me.lblExpiryDate.Name = "lblExpiryDate"
        Me.lblExpiryDate.SecondaryText = Nothing
        Me.lblExpiryDate.Size = New System.Drawing.Size(96, 30)
        Me.lblExpiryDate.TabIndex = 15
        Me.lblExpiryDate.Text = "Expiry Date:"
        '
        'cmbUnit
        '
        Me.cmbUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbUnit.Enabled = False
        Me.cmbUnit.FocusBackColor = System.Drawing.Color.White
        Me.cmbUnit.FocusForeColor = System.Drawing.Color.Black
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.Location = New System.Drawing.Point(105, 33)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(96, 25)
        Me.cmbUnit.StrictItemSelect = False
        Me.cmbUnit.SuppressNavigation = False
        Me.cmbUnit.TabIndex = 2
        '
        'txtSRatePer2
        '
        Me.txtSRatePer2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRatePer2.DecimalPlaces = 4
        Me.txtSRatePer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer2.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer2.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer2.InlineText = Nothing
        Me.txtSRatePer2.IsNegativeAllowed = False
        Me.txtSRatePer2.Location = New System.Drawing.Point(398, 103)
        Me.txtSRatePer2.MaxLength = 10
        Me.txtSRatePer2.MaxLines = 0R
        Me.txtSRatePer2.MaxValue = 0R
        Me.txtSRatePer2.MinValue = 0R
        Me.txtSRatePer2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer2.Name = "txtSRatePer2"
        Me.txtSRatePer2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSRatePer2.ShowSearchButton = False
        Me.txtSRatePer2.Size = New System.Drawing.Size(73, 30)
        Me.txtSRatePer2.SuppressNavigation = False
        Me.txtSRatePer2.TabIndex = 20
        Me.txtSRatePer2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRatePer1
        '
        Me.txtSRatePer1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRatePer1.DecimalPlaces = 4
        Me.txtSRatePer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer1.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer1.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer1.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer1.InlineText = Nothing
        Me.txtSRatePer1.IsNegativeAllowed = False
        Me.txtSRatePer1.Location = New System.Drawing.Point(319, 103)
        Me.txtSRatePer1.MaxLength = 10
        Me.txtSRatePer1.MaxLines = 0R
        Me.txtSRatePer1.MaxValue = 0R
        Me.txtSRatePer1.MinValue = 0R
        Me.txtSRatePer1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer1.Name = "txtSRatePer1"
        Me.txtSRatePer1.ShowSearchButton = False
        Me.txtSRatePer1.Size = New System.Drawing.Size(73, 30)
        Me.txtSRatePer1.SuppressNavigation = False
        Me.txtSRatePer1.TabIndex = 19
        Me.txtSRatePer1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'cmbPrate
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.cmbPrate, 2)
        Me.cmbPrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrate.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrate.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrate.FormattingEnabled = True
        Me.cmbPrate.ItemHeight = 21
        Me.cmbPrate.Items.AddRange(New Object() {"PRate (+)", "PRate Incl Tax", "MRP (-)", "PRate Excl Tax"})
        Me.cmbPrate.Location = New System.Drawing.Point(111, 103)
        Me.cmbPrate.Name = "cmbPrate"
        Me.cmbPrate.Size = New System.Drawing.Size(137, 29)
        Me.cmbPrate.StrictItemSelect = False
        Me.cmbPrate.SuppressNavigation = False
        Me.cmbPrate.TabIndex = 16
        '
        'txtMRPPer
        '
        Me.txtMRPPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtMRPPer.DecimalPlaces = 4
        Me.txtMRPPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMRPPer.FocusBackColor = System.Drawing.Color.White
        Me.txtMRPPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtMRPPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMRPPer.ForeColor = System.Drawing.Color.Silver
        Me.txtMRPPer.InlineText = Nothing
        Me.txtMRPPer.IsNegativeAllowed = False
        Me.txtMRPPer.Location = New System.Drawing.Point(254, 103)
        Me.txtMRPPer.MaxLength = 10
        Me.txtMRPPer.MaxLines = 0R
        Me.txtMRPPer.MaxValue = 0R
        Me.txtMRPPer.MinValue = 0R
        Me.txtMRPPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMRPPer.Name = "txtMRPPer"
        Me.txtMRPPer.ShowSearchButton = False
        Me.txtMRPPer.Size = New System.Drawing.Size(59, 30)
        Me.txtMRPPer.SuppressNavigation = False
        Me.txtMRPPer.TabIndex = 18
        Me.txtMRPPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtMRPPer.Visible = False
        '
        'txtSRatePer4
        '
        Me.txtSRatePer4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRatePer4.DecimalPlaces = 4
        Me.txtSRatePer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer4.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer4.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer4.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer4.InlineText = Nothing
        Me.txtSRatePer4.IsNegativeAllowed = False
        Me.txtSRatePer4.Location = New System.Drawing.Point(556, 103)
        Me.txtSRatePer4.MaxLength = 10
        Me.txtSRatePer4.MaxLines = 0R
        Me.txtSRatePer4.MaxValue = 0R
        Me.txtSRatePer4.MinValue = 0R
        Me.txtSRatePer4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer4.Name = "txtSRatePer4"
        Me.txtSRatePer4.ShowSearchButton = False
        Me.txtSRatePer4.Size = New System.Drawing.Size(73, 30)
        Me.txtSRatePer4.SuppressNavigation = False
        Me.txtSRatePer4.TabIndex = 22
        Me.txtSRatePer4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRate4
        '
        Me.txtSRate4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRate4.DecimalPlaces = 4
        Me.txtSRate4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRate4.FocusBackColor = System.Drawing.Color.White
        Me.txtSRate4.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRate4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRate4.ForeColor = System.Drawing.Color.Silver
        Me.txtSRate4.InlineText = "SRate 4"
        Me.txtSRate4.IsNegativeAllowed = False
        Me.txtSRate4.Location = New System.Drawing.Point(556, 43)
        Me.txtSRate4.MaxLength = 10
        Me.txtSRate4.MaxLines = 0R
        Me.txtSRate4.MaxValue = 0R
        Me.txtSRate4.MinValue = 0R
        Me.txtSRate4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRate4.Name = "txtSRate4"
        Me.txtSRate4.ShowSearchButton = False
        Me.txtSRate4.Size = New System.Drawing.Size(73, 30)
        Me.txtSRate4.SuppressNavigation = False
        Me.txtSRate4.TabIndex = 14
        Me.txtSRate4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRatePer5
        '
        Me.txtSRatePer5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRatePer5.DecimalPlaces = 4
        Me.txtSRatePer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer5.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer5.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer5.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer5.InlineText = Nothing
        Me.txtSRatePer5.IsNegativeAllowed = False
        Me.txtSRatePer5.Location = New System.Drawing.Point(635, 103)
        Me.txtSRatePer5.MaxLength = 10
        Me.txtSRatePer5.MaxLines = 0R
        Me.txtSRatePer5.MaxValue = 0R
        Me.txtSRatePer5.MinValue = 0R
        Me.txtSRatePer5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer5.Name = "txtSRatePer5"
        Me.txtSRatePer5.ShowSearchButton = False
        Me.txtSRatePer5.Size = New System.Drawing.Size(79, 30)
        Me.txtSRatePer5.SuppressNavigation = False
        Me.txtSRatePer5.TabIndex = 23
        Me.txtSRatePer5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRate5
        '
        Me.txtSRate5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRate5.DecimalPlaces = 4
        Me.txtSRate5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRate5.FocusBackColor = System.Drawing.Color.White
        Me.txtSRate5.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRate5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRate5.ForeColor = System.Drawing.Color.Silver
        Me.txtSRate5.InlineText = "SRate 5"
        Me.txtSRate5.IsNegativeAllowed = False
        Me.txtSRate5.Location = New System.Drawing.Point(635, 43)
        Me.txtSRate5.MaxLength = 10
        Me.txtSRate5.MaxLines = 0R
        Me.txtSRate5.MaxValue = 0R
        Me.txtSRate5.MinValue = 0R
        Me.txtSRate5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRate5.Name = "txtSRate5"
        Me.txtSRate5.ShowSearchButton = False
        Me.txtSRate5.Size = New System.Drawing.Size(79, 30)
        Me.txtSRate5.SuppressNavigation = False
        Me.txtSRate5.TabIndex = 15
        Me.txtSRate5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblPer
        '
        Me.lblPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPer.AutoSize = True
        Me.lblPer.DisableRightButtonSwap = False
        Me.lblPer.Location = New System.Drawing.Point(14, 100)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.SecondaryText = Nothing
        Me.lblPer.Size = New System.Drawing.Size(91, 23)
        Me.lblPer.TabIndex = 23
        Me.lblPer.Text = "Price List%"
        '
        'lblItemRates
        '
        Me.lblItemRates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItemRates.AutoSize = True
        Me.lblItemRates.DisableRightButtonSwap = False
        Me.lblItemRates.Location = New System.Drawing.Point(10, 40)
        Me.lblItemRates.Name = "lblItemRates"
        Me.lblItemRates.SecondaryText = Nothing
        Me.lblItemRates.Size = New System.Drawing.Size(95, 23)
        Me.lblItemRates.TabIndex = 24
        Me.lblItemRates.Text = "Item Rates:"
        '
        'txtSRatePer3
        '
        Me.txtSRatePer3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRatePer3.DecimalPlaces = 4
        Me.txtSRatePer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer3.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer3.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer3.InlineText = Nothing
        Me.txtSRatePer3.IsNegativeAllowed = False
        Me.txtSRatePer3.Location = New System.Drawing.Point(477, 103)
        Me.txtSRatePer3.MaxLength = 10
        Me.txtSRatePer3.MaxLines = 0R
        Me.txtSRatePer3.MaxValue = 0R
        Me.txtSRatePer3.MinValue = 0R
        Me.txtSRatePer3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer3.Name = "txtSRatePer3"
        Me.txtSRatePer3.ShowSearchButton = False
        Me.txtSRatePer3.Size = New System.Drawing.Size(73, 30)
        Me.txtSRatePer3.SuppressNavigation = False
        Me.txtSRatePer3.TabIndex = 21
        Me.txtSRatePer3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPrate
        '
        Me.txtPrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPrate.DecimalPlaces = 4
        Me.txtPrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrate.FocusBackColor = System.Drawing.Color.White
        Me.txtPrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtPrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPrate.ForeColor = System.Drawing.Color.Silver
        Me.txtPrate.InlineText = "Purchase Rate"
        Me.txtPrate.IsNegativeAllowed = False
        Me.txtPrate.Location = New System.Drawing.Point(111, 43)
        Me.txtPrate.MaxLength = 10
        Me.txtPrate.MaxLines = 0R
        Me.txtPrate.MaxValue = 0R
        Me.txtPrate.MinValue = 0R
        Me.txtPrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrate.Name = "txtPrate"
        Me.txtPrate.ShowSearchButton = False
        Me.txtPrate.Size = New System.Drawing.Size(62, 30)
        Me.txtPrate.SuppressNavigation = False
        Me.txtPrate.TabIndex = 8
        Me.txtPrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtCrate
        '
        Me.txtCrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtCrate.DecimalPlaces = 4
        Me.txtCrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCrate.FocusBackColor = System.Drawing.Color.White
        Me.txtCrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtCrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCrate.ForeColor = System.Drawing.Color.Silver
        Me.txtCrate.InlineText = "Cosr Rate"
        Me.txtCrate.IsNegativeAllowed = False
        Me.txtCrate.Location = New System.Drawing.Point(179, 43)
        Me.txtCrate.MaxLength = 10
        Me.txtCrate.MaxLines = 0R
        Me.txtCrate.MaxValue = 0R
        Me.txtCrate.MinValue = 0R
        Me.txtCrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCrate.Name = "txtCrate"
        Me.txtCrate.ShowSearchButton = False
        Me.txtCrate.Size = New System.Drawing.Size(69, 30)
        Me.txtCrate.SuppressNavigation = False
        Me.txtCrate.TabIndex = 9
        Me.txtCrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRate1
        '
        Me.txtSRate1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRate1.DecimalPlaces = 4
        Me.txtSRate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRate1.FocusBackColor = System.Drawing.Color.White
        Me.txtSRate1.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRate1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRate1.ForeColor = System.Drawing.Color.Silver
        Me.txtSRate1.InlineText = "SRate 1"
        Me.txtSRate1.IsNegativeAllowed = False
        Me.txtSRate1.Location = New System.Drawing.Point(319, 43)
        Me.txtSRate1.MaxLength = 10
        Me.txtSRate1.MaxLines = 0R
        Me.txtSRate1.MaxValue = 0R
        Me.txtSRate1.MinValue = 0R
        Me.txtSRate1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRate1.Name = "txtSRate1"
        Me.txtSRate1.ShowSearchButton = False
        Me.txtSRate1.Size = New System.Drawing.Size(73, 30)
        Me.txtSRate1.SuppressNavigation = False
        Me.txtSRate1.TabIndex = 11
        Me.txtSRate1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRate2
        '
        Me.txtSRate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRate2.DecimalPlaces = 4
        Me.txtSRate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRate2.FocusBackColor = System.Drawing.Color.White
        Me.txtSRate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRate2.ForeColor = System.Drawing.Color.Silver
        Me.txtSRate2.InlineText = "SRate 2"
        Me.txtSRate2.IsNegativeAllowed = False
        Me.txtSRate2.Location = New System.Drawing.Point(398, 43)
        Me.txtSRate2.MaxLength = 10
        Me.txtSRate2.MaxLines = 0R
        Me.txtSRate2.MaxValue = 0R
        Me.txtSRate2.MinValue = 0R
        Me.txtSRate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRate2.Name = "txtSRate2"
        Me.txtSRate2.ShowSearchButton = False
        Me.txtSRate2.Size = New System.Drawing.Size(73, 30)
        Me.txtSRate2.SuppressNavigation = False
        Me.txtSRate2.TabIndex = 12
        Me.txtSRate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtSRate3
        '
        Me.txtSRate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSRate3.DecimalPlaces = 4
        Me.txtSRate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRate3.FocusBackColor = System.Drawing.Color.White
        Me.txtSRate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRate3.ForeColor = System.Drawing.Color.Silver
        Me.txtSRate3.InlineText = "SRate 3"
        Me.txtSRate3.IsNegativeAllowed = False
        Me.txtSRate3.Location = New System.Drawing.Point(477, 43)
        Me.txtSRate3.MaxLength = 10
        Me.txtSRate3.MaxLines = 0R
        Me.txtSRate3.MaxValue = 0R
        Me.txtSRate3.MinValue = 0R
        Me.txtSRate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRate3.Name = "txtSRate3"
        Me.txtSRate3.ShowSearchButton = False
        Me.txtSRate3.Size = New System.Drawing.Size(73, 30)
        Me.txtSRate3.SuppressNavigation = False
        Me.txtSRate3.TabIndex = 13
        Me.txtSRate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtMRP
        '
        Me.txtMRP.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtMRP.DecimalPlaces = 4
        Me.txtMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMRP.FocusBackColor = System.Drawing.Color.White
        Me.txtMRP.FocusForeColor = System.Drawing.Color.Black
        Me.txtMRP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMRP.ForeColor = System.Drawing.Color.Silver
        Me.txtMRP.InlineText = "MRP"
        Me.txtMRP.IsNegativeAllowed = False
        Me.txtMRP.Location = New System.Drawing.Point(254, 43)
        Me.txtMRP.MaxLength = 10
        Me.txtMRP.MaxLines = 0R
        Me.txtMRP.MaxValue = 0R
        Me.txtMRP.MinValue = 0R
        Me.txtMRP.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMRP.Name = "txtMRP"
        Me.txtMRP.ShowSearchButton = False
        Me.txtMRP.Size = New System.Drawing.Size(59, 30)
        Me.txtMRP.SuppressNavigation = False
        Me.txtMRP.TabIndex = 10
        Me.txtMRP.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblItemName
        '
        Me.lblItemName.BackColor = System.Drawing.Color.Silver
        Me.lblItemName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItemName.DisableRightButtonSwap = False
        Me.lblItemName.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemName.Location = New System.Drawing.Point(7, 37)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.SecondaryText = Nothing
        Me.lblItemName.Size = New System.Drawing.Size(405, 25)
        Me.lblItemName.TabIndex = 1
        Me.lblItemName.Tag = ""
        Me.lblItemName.Text = "ItemName"
        '
        'lblItemCode
        '
        Me.lblItemCode.BackColor = System.Drawing.Color.Silver
        Me.lblItemCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItemCode.DisableRightButtonSwap = False
        Me.lblItemCode.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCode.Location = New System.Drawing.Point(422, 37)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.SecondaryText = Nothing
        Me.lblItemCode.Size = New System.Drawing.Size(299, 25)
        Me.lblItemCode.TabIndex = 90
        Me.lblItemCode.Text = "Item Code"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.save211
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(369, 349)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(119, 41)
        Me.cmdSave.TabIndex = 26
        Me.cmdSave.Text = "Save [F5]"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Wheat
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblExpiry)
        Me.Panel1.Controls.Add(Me.lblbatchMode)
        Me.Panel1.Controls.Add(Me.LabelDCS1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblItemName)
        Me.Panel1.Controls.Add(Me.lblItemCode)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 81)
        Me.Panel1.TabIndex = 97
        '
        'lblExpiry
        '
        Me.lblExpiry.AutoSize = True
        Me.lblExpiry.DisableRightButtonSwap = False
        Me.lblExpiry.Location = New System.Drawing.Point(625, 8)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.SecondaryText = Nothing
        Me.lblExpiry.Size = New System.Drawing.Size(28, 23)
        Me.lblExpiry.TabIndex = 94
        Me.lblExpiry.Text = "00"
        '
        'lblbatchMode
        '
        Me.lblbatchMode.AutoSize = True
        Me.lblbatchMode.DisableRightButtonSwap = False
        Me.lblbatchMode.Location = New System.Drawing.Point(164, 8)
        Me.lblbatchMode.Name = "lblbatchMode"
        Me.lblbatchMode.SecondaryText = Nothing
        Me.lblbatchMode.Size = New System.Drawing.Size(28, 23)
        Me.lblbatchMode.TabIndex = 93
        Me.lblbatchMode.Text = "00"
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(419, 8)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(90, 23)
        Me.LabelDCS1.TabIndex = 92
        Me.LabelDCS1.Text = "Item Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Location = New System.Drawing.Point(4, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "ItemName:"
        '
        'pnlPieceRates
        '
        Me.pnlPieceRates.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlPieceRates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPieceRates.Controls.Add(Me.TableLayoutPanel2)
        Me.pnlPieceRates.Location = New System.Drawing.Point(3, 68)
        Me.pnlPieceRates.Name = "pnlPieceRates"
        Me.pnlPieceRates.Size = New System.Drawing.Size(719, 157)
        Me.pnlPieceRates.TabIndex = 98
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 9
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.11899!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.519368!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.4993!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.099396!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRatePer5, 8, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRatePer4, 7, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRatePer2, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMRPPer, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRatePer3, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRate5, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRatePer1, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRate4, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblItemRates, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPer, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMRP, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRate3, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRate2, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSRate1, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCrate, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPrate, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbPrate, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPrate, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCrate, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblMRP, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSRate1, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSRate2, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSRate3, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSRate4, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSRate5, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelDCS3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtTaxInclusiveRate, 2, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(717, 155)
        Me.TableLayoutPanel2.TabIndex = 102
        '
        'lblPrate
        '
        Me.lblPrate.AutoSize = True
        Me.lblPrate.DisableRightButtonSwap = False
        Me.lblPrate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrate.Location = New System.Drawing.Point(111, 17)
        Me.lblPrate.Name = "lblPrate"
        Me.lblPrate.SecondaryText = Nothing
        Me.lblPrate.Size = New System.Drawing.Size(62, 23)
        Me.lblPrate.TabIndex = 8
        Me.lblPrate.Text = "PRate"
        '
        'lblCrate
        '
        Me.lblCrate.AutoSize = True
        Me.lblCrate.DisableRightButtonSwap = False
        Me.lblCrate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCrate.Location = New System.Drawing.Point(179, 0)
        Me.lblCrate.Name = "lblCrate"
        Me.lblCrate.SecondaryText = Nothing
        Me.lblCrate.Size = New System.Drawing.Size(69, 40)
        Me.lblCrate.TabIndex = 10
        Me.lblCrate.Text = "TaxExcl Rate"
        '
        'lblMRP
        '
        Me.lblMRP.AutoSize = True
        Me.lblMRP.DisableRightButtonSwap = False
        Me.lblMRP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMRP.Location = New System.Drawing.Point(254, 17)
        Me.lblMRP.Name = "lblMRP"
        Me.lblMRP.SecondaryText = Nothing
        Me.lblMRP.Size = New System.Drawing.Size(59, 23)
        Me.lblMRP.TabIndex = 27
        Me.lblMRP.Text = "MRP"
        '
        'lblSRate1
        '
        Me.lblSRate1.AutoSize = True
        Me.lblSRate1.DisableRightButtonSwap = False
        Me.lblSRate1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate1.Location = New System.Drawing.Point(319, 17)
        Me.lblSRate1.Name = "lblSRate1"
        Me.lblSRate1.SecondaryText = Nothing
        Me.lblSRate1.Size = New System.Drawing.Size(73, 23)
        Me.lblSRate1.TabIndex = 28
        Me.lblSRate1.Text = "SRate1"
        '
        'lblSRate2
        '
        Me.lblSRate2.AutoSize = True
        Me.lblSRate2.DisableRightButtonSwap = False
        Me.lblSRate2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate2.Location = New System.Drawing.Point(398, 17)
        Me.lblSRate2.Name = "lblSRate2"
        Me.lblSRate2.SecondaryText = Nothing
        Me.lblSRate2.Size = New System.Drawing.Size(73, 23)
        Me.lblSRate2.TabIndex = 29
        Me.lblSRate2.Text = "SRate2"
        '
        'lblSRate3
        '
        Me.lblSRate3.AutoSize = True
        Me.lblSRate3.DisableRightButtonSwap = False
        Me.lblSRate3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate3.Location = New System.Drawing.Point(477, 17)
        Me.lblSRate3.Name = "lblSRate3"
        Me.lblSRate3.SecondaryText = Nothing
        Me.lblSRate3.Size = New System.Drawing.Size(73, 23)
        Me.lblSRate3.TabIndex = 30
        Me.lblSRate3.Text = "SRate3"
        '
        'lblSRate4
        '
        Me.lblSRate4.AutoSize = True
        Me.lblSRate4.DisableRightButtonSwap = False
        Me.lblSRate4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate4.Location = New System.Drawing.Point(556, 17)
        Me.lblSRate4.Name = "lblSRate4"
        Me.lblSRate4.SecondaryText = Nothing
        Me.lblSRate4.Size = New System.Drawing.Size(73, 23)
        Me.lblSRate4.TabIndex = 31
        Me.lblSRate4.Text = "SRate4"
        '
        'lblSRate5
        '
        Me.lblSRate5.AutoSize = True
        Me.lblSRate5.DisableRightButtonSwap = False
        Me.lblSRate5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSRate5.Location = New System.Drawing.Point(635, 17)
        Me.lblSRate5.Name = "lblSRate5"
        Me.lblSRate5.SecondaryText = Nothing
        Me.lblSRate5.Size = New System.Drawing.Size(79, 23)
        Me.lblSRate5.TabIndex = 32
        Me.lblSRate5.Text = "SRate5"
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.LabelDCS3, 2)
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 74)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(170, 26)
        Me.LabelDCS3.TabIndex = 33
        Me.LabelDCS3.Text = "Tax Incl Rate"
        Me.LabelDCS3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxInclusiveRate
        '
        Me.txtTaxInclusiveRate.AutoSize = True
        Me.txtTaxInclusiveRate.DisableRightButtonSwap = False
        Me.txtTaxInclusiveRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxInclusiveRate.Location = New System.Drawing.Point(179, 74)
        Me.txtTaxInclusiveRate.Name = "txtTaxInclusiveRate"
        Me.txtTaxInclusiveRate.SecondaryText = Nothing
        Me.txtTaxInclusiveRate.Size = New System.Drawing.Size(69, 26)
        Me.txtTaxInclusiveRate.TabIndex = 34
        Me.txtTaxInclusiveRate.Text = "00"
        Me.txtTaxInclusiveRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.close_NW
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(609, 349)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(113, 41)
        Me.cmdClose.TabIndex = 28
        Me.cmdClose.Text = "Close"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'btnBatch
        '
        Me.btnBatch.Image = My.Resources.Resources.new1
        Me.btnBatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBatch.Location = New System.Drawing.Point(253, 349)
        Me.btnBatch.Name = "btnBatch"
        Me.btnBatch.Size = New System.Drawing.Size(110, 41)
        Me.btnBatch.TabIndex = 25
        Me.btnBatch.Text = "New [F3]"
        Me.btnBatch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBatch.UseVisualStyleBackColor = True
        '
        'panelbatch
        '
        Me.panelbatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelbatch.Controls.Add(Me.TableLayoutPanel1)
        Me.panelbatch.Location = New System.Drawing.Point(3, 1)
        Me.panelbatch.Name = "panelbatch"
        Me.panelbatch.Size = New System.Drawing.Size(719, 63)
        Me.panelbatch.TabIndex = 99
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtSerialNo3, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBatchCode, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSerialNo3, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSerialNo2, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUnit, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBatchCode, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSerialNo2, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSerielNo1, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbUnit, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSerialNo1, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpExpiry, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblConversion, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblExpiryDate, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtConversion, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(717, 61)
        Me.TableLayoutPanel1.TabIndex = 100
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.DisableRightButtonSwap = False
        Me.lblSearch.Location = New System.Drawing.Point(7, 373)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.SecondaryText = Nothing
        Me.lblSearch.Size = New System.Drawing.Size(132, 23)
        Me.lblSearch.TabIndex = 100
        Me.lblSearch.Text = "Existing Batches"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpPiece)
        Me.TabControl1.Controls.Add(Me.tbpPacket)
        Me.TabControl1.Controls.Add(Me.tbpBox)
        Me.TabControl1.Location = New System.Drawing.Point(0, 88)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(737, 259)
        Me.TabControl1.TabIndex = 101
        '
        'tbpPiece
        '
        Me.tbpPiece.Controls.Add(Me.panelbatch)
        Me.tbpPiece.Controls.Add(Me.pnlPieceRates)
        Me.tbpPiece.Location = New System.Drawing.Point(4, 30)
        Me.tbpPiece.Name = "tbpPiece"
        Me.tbpPiece.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPiece.Size = New System.Drawing.Size(729, 225)
        Me.tbpPiece.TabIndex = 0
        Me.tbpPiece.Text = "Batch For Piece"
        Me.tbpPiece.UseVisualStyleBackColor = True
        '
        'tbpPacket
        '
        Me.tbpPacket.Controls.Add(Me.pnlPacketRates)
        Me.tbpPacket.Controls.Add(Me.pnlPacketBatch)
        Me.tbpPacket.Location = New System.Drawing.Point(4, 30)
        Me.tbpPacket.Name = "tbpPacket"
        Me.tbpPacket.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPacket.Size = New System.Drawing.Size(729, 225)
        Me.tbpPacket.TabIndex = 1
        Me.tbpPacket.Text = "Batch For Packet"
        Me.tbpPacket.UseVisualStyleBackColor = True
        '
        'pnlPacketRates
        '
        Me.pnlPacketRates.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlPacketRates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPacketRates.Controls.Add(Me.TableLayoutPanel4)
        Me.pnlPacketRates.Location = New System.Drawing.Point(3, 68)
        Me.pnlPacketRates.Name = "pnlPacketRates"
        Me.pnlPacketRates.Size = New System.Drawing.Size(719, 157)
        Me.pnlPacketRates.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 9
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.11899!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.519367!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.4993!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.099395!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate5Per, 8, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate4Per, 7, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate2Per, 5, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketPer, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate3Per, 6, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate5, 8, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate1Per, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate4, 7, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketItemRates, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketPricelistper, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketMRP, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate3, 6, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate2, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketSrate1, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketCrate, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtPacketPrate, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPacketPriceListPer, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketPRATE, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketCRate, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketMRP, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketSRate1, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketSarte2, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketSarte3, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketSarte4, 7, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPacketSrate5, 8, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDCS4, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtTaxInclusiveRatePacket, 2, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(717, 155)
        Me.TableLayoutPanel4.TabIndex = 103
        '
        'txtPacketSrate5Per
        '
        Me.txtPacketSrate5Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate5Per.DecimalPlaces = 2
        Me.txtPacketSrate5Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate5Per.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate5Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate5Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate5Per.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate5Per.InlineText = Nothing
        Me.txtPacketSrate5Per.IsNegativeAllowed = False
        Me.txtPacketSrate5Per.Location = New System.Drawing.Point(635, 119)
        Me.txtPacketSrate5Per.MaxLength = 10
        Me.txtPacketSrate5Per.MaxLines = 0R
        Me.txtPacketSrate5Per.MaxValue = 0R
        Me.txtPacketSrate5Per.MinValue = 0R
        Me.txtPacketSrate5Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate5Per.Name = "txtPacketSrate5Per"
        Me.txtPacketSrate5Per.ShowSearchButton = False
        Me.txtPacketSrate5Per.Size = New System.Drawing.Size(79, 30)
        Me.txtPacketSrate5Per.SuppressNavigation = False
        Me.txtPacketSrate5Per.TabIndex = 19
        Me.txtPacketSrate5Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate4Per
        '
        Me.txtPacketSrate4Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate4Per.DecimalPlaces = 2
        Me.txtPacketSrate4Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate4Per.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate4Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate4Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate4Per.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate4Per.InlineText = Nothing
        Me.txtPacketSrate4Per.IsNegativeAllowed = False
        Me.txtPacketSrate4Per.Location = New System.Drawing.Point(556, 119)
        Me.txtPacketSrate4Per.MaxLength = 10
        Me.txtPacketSrate4Per.MaxLines = 0R
        Me.txtPacketSrate4Per.MaxValue = 0R
        Me.txtPacketSrate4Per.MinValue = 0R
        Me.txtPacketSrate4Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate4Per.Name = "txtPacketSrate4Per"
        Me.txtPacketSrate4Per.ShowSearchButton = False
        Me.txtPacketSrate4Per.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate4Per.SuppressNavigation = False
        Me.txtPacketSrate4Per.TabIndex = 18
        Me.txtPacketSrate4Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate2Per
        '
        Me.txtPacketSrate2Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate2Per.DecimalPlaces = 2
        Me.txtPacketSrate2Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate2Per.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate2Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate2Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate2Per.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate2Per.InlineText = Nothing
        Me.txtPacketSrate2Per.IsNegativeAllowed = False
        Me.txtPacketSrate2Per.Location = New System.Drawing.Point(398, 119)
        Me.txtPacketSrate2Per.MaxLength = 10
        Me.txtPacketSrate2Per.MaxLines = 0R
        Me.txtPacketSrate2Per.MaxValue = 0R
        Me.txtPacketSrate2Per.MinValue = 0R
        Me.txtPacketSrate2Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate2Per.Name = "txtPacketSrate2Per"
        Me.txtPacketSrate2Per.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPacketSrate2Per.ShowSearchButton = False
        Me.txtPacketSrate2Per.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate2Per.SuppressNavigation = False
        Me.txtPacketSrate2Per.TabIndex = 16
        Me.txtPacketSrate2Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketPer
        '
        Me.txtPacketPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketPer.DecimalPlaces = 2
        Me.txtPacketPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketPer.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketPer.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketPer.InlineText = Nothing
        Me.txtPacketPer.IsNegativeAllowed = False
        Me.txtPacketPer.Location = New System.Drawing.Point(254, 119)
        Me.txtPacketPer.MaxLength = 10
        Me.txtPacketPer.MaxLines = 0R
        Me.txtPacketPer.MaxValue = 0R
        Me.txtPacketPer.MinValue = 0R
        Me.txtPacketPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketPer.Name = "txtPacketPer"
        Me.txtPacketPer.ShowSearchButton = False
        Me.txtPacketPer.Size = New System.Drawing.Size(59, 30)
        Me.txtPacketPer.SuppressNavigation = False
        Me.txtPacketPer.TabIndex = 14
        Me.txtPacketPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtPacketPer.Visible = False
        '
        'txtPacketSrate3Per
        '
        Me.txtPacketSrate3Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate3Per.DecimalPlaces = 2
        Me.txtPacketSrate3Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate3Per.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate3Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate3Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate3Per.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate3Per.InlineText = Nothing
        Me.txtPacketSrate3Per.IsNegativeAllowed = False
        Me.txtPacketSrate3Per.Location = New System.Drawing.Point(477, 119)
        Me.txtPacketSrate3Per.MaxLength = 10
        Me.txtPacketSrate3Per.MaxLines = 0R
        Me.txtPacketSrate3Per.MaxValue = 0R
        Me.txtPacketSrate3Per.MinValue = 0R
        Me.txtPacketSrate3Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate3Per.Name = "txtPacketSrate3Per"
        Me.txtPacketSrate3Per.ShowSearchButton = False
        Me.txtPacketSrate3Per.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate3Per.SuppressNavigation = False
        Me.txtPacketSrate3Per.TabIndex = 17
        Me.txtPacketSrate3Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate5
        '
        Me.txtPacketSrate5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate5.DecimalPlaces = 4
        Me.txtPacketSrate5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate5.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate5.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate5.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate5.InlineText = "SRate 5"
        Me.txtPacketSrate5.IsNegativeAllowed = False
        Me.txtPacketSrate5.Location = New System.Drawing.Point(635, 42)
        Me.txtPacketSrate5.MaxLength = 10
        Me.txtPacketSrate5.MaxLines = 0R
        Me.txtPacketSrate5.MaxValue = 0R
        Me.txtPacketSrate5.MinValue = 0R
        Me.txtPacketSrate5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate5.Name = "txtPacketSrate5"
        Me.txtPacketSrate5.ShowSearchButton = False
        Me.txtPacketSrate5.Size = New System.Drawing.Size(79, 30)
        Me.txtPacketSrate5.SuppressNavigation = False
        Me.txtPacketSrate5.TabIndex = 12
        Me.txtPacketSrate5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate1Per
        '
        Me.txtPacketSrate1Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate1Per.DecimalPlaces = 2
        Me.txtPacketSrate1Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate1Per.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate1Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate1Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate1Per.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate1Per.InlineText = Nothing
        Me.txtPacketSrate1Per.IsNegativeAllowed = False
        Me.txtPacketSrate1Per.Location = New System.Drawing.Point(319, 119)
        Me.txtPacketSrate1Per.MaxLength = 10
        Me.txtPacketSrate1Per.MaxLines = 0R
        Me.txtPacketSrate1Per.MaxValue = 0R
        Me.txtPacketSrate1Per.MinValue = 0R
        Me.txtPacketSrate1Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate1Per.Name = "txtPacketSrate1Per"
        Me.txtPacketSrate1Per.ShowSearchButton = False
        Me.txtPacketSrate1Per.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate1Per.SuppressNavigation = False
        Me.txtPacketSrate1Per.TabIndex = 15
        Me.txtPacketSrate1Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate4
        '
        Me.txtPacketSrate4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate4.DecimalPlaces = 4
        Me.txtPacketSrate4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate4.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate4.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate4.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate4.InlineText = "SRate 4"
        Me.txtPacketSrate4.IsNegativeAllowed = False
        Me.txtPacketSrate4.Location = New System.Drawing.Point(556, 42)
        Me.txtPacketSrate4.MaxLength = 10
        Me.txtPacketSrate4.MaxLines = 0R
        Me.txtPacketSrate4.MaxValue = 0R
        Me.txtPacketSrate4.MinValue = 0R
        Me.txtPacketSrate4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate4.Name = "txtPacketSrate4"
        Me.txtPacketSrate4.ShowSearchButton = False
        Me.txtPacketSrate4.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate4.SuppressNavigation = False
        Me.txtPacketSrate4.TabIndex = 11
        Me.txtPacketSrate4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblPacketItemRates
        '
        Me.lblPacketItemRates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPacketItemRates.AutoSize = True
        Me.lblPacketItemRates.DisableRightButtonSwap = False
        Me.lblPacketItemRates.Location = New System.Drawing.Point(10, 39)
        Me.lblPacketItemRates.Name = "lblPacketItemRates"
        Me.lblPacketItemRates.SecondaryText = Nothing
        Me.lblPacketItemRates.Size = New System.Drawing.Size(95, 23)
        Me.lblPacketItemRates.TabIndex = 24
        Me.lblPacketItemRates.Text = "Item Rates:"
        '
        'lblPacketPricelistper
        '
        Me.lblPacketPricelistper.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPacketPricelistper.AutoSize = True
        Me.lblPacketPricelistper.DisableRightButtonSwap = False
        Me.lblPacketPricelistper.Location = New System.Drawing.Point(14, 116)
        Me.lblPacketPricelistper.Name = "lblPacketPricelistper"
        Me.lblPacketPricelistper.SecondaryText = Nothing
        Me.lblPacketPricelistper.Size = New System.Drawing.Size(91, 23)
        Me.lblPacketPricelistper.TabIndex = 23
        Me.lblPacketPricelistper.Text = "Price List%"
        '
        'txtPacketMRP
        '
        Me.txtPacketMRP.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketMRP.DecimalPlaces = 4
        Me.txtPacketMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketMRP.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketMRP.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketMRP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketMRP.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketMRP.InlineText = "MRP"
        Me.txtPacketMRP.IsNegativeAllowed = False
        Me.txtPacketMRP.Location = New System.Drawing.Point(254, 42)
        Me.txtPacketMRP.MaxLength = 10
        Me.txtPacketMRP.MaxLines = 0R
        Me.txtPacketMRP.MaxValue = 0R
        Me.txtPacketMRP.MinValue = 0R
        Me.txtPacketMRP.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketMRP.Name = "txtPacketMRP"
        Me.txtPacketMRP.ShowSearchButton = False
        Me.txtPacketMRP.Size = New System.Drawing.Size(59, 30)
        Me.txtPacketMRP.SuppressNavigation = False
        Me.txtPacketMRP.TabIndex = 7
        Me.txtPacketMRP.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate3
        '
        Me.txtPacketSrate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate3.DecimalPlaces = 4
        Me.txtPacketSrate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate3.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate3.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate3.InlineText = "SRate 3"
        Me.txtPacketSrate3.IsNegativeAllowed = False
        Me.txtPacketSrate3.Location = New System.Drawing.Point(477, 42)
        Me.txtPacketSrate3.MaxLength = 10
        Me.txtPacketSrate3.MaxLines = 0R
        Me.txtPacketSrate3.MaxValue = 0R
        Me.txtPacketSrate3.MinValue = 0R
        Me.txtPacketSrate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate3.Name = "txtPacketSrate3"
        Me.txtPacketSrate3.ShowSearchButton = False
        Me.txtPacketSrate3.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate3.SuppressNavigation = False
        Me.txtPacketSrate3.TabIndex = 10
        Me.txtPacketSrate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate2
        '
        Me.txtPacketSrate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate2.DecimalPlaces = 4
        Me.txtPacketSrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate2.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate2.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate2.InlineText = "SRate 2"
        Me.txtPacketSrate2.IsNegativeAllowed = False
        Me.txtPacketSrate2.Location = New System.Drawing.Point(398, 42)
        Me.txtPacketSrate2.MaxLength = 10
        Me.txtPacketSrate2.MaxLines = 0R
        Me.txtPacketSrate2.MaxValue = 0R
        Me.txtPacketSrate2.MinValue = 0R
        Me.txtPacketSrate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate2.Name = "txtPacketSrate2"
        Me.txtPacketSrate2.ShowSearchButton = False
        Me.txtPacketSrate2.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate2.SuppressNavigation = False
        Me.txtPacketSrate2.TabIndex = 9
        Me.txtPacketSrate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketSrate1
        '
        Me.txtPacketSrate1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketSrate1.DecimalPlaces = 4
        Me.txtPacketSrate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketSrate1.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketSrate1.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketSrate1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketSrate1.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketSrate1.InlineText = "SRate 1"
        Me.txtPacketSrate1.IsNegativeAllowed = False
        Me.txtPacketSrate1.Location = New System.Drawing.Point(319, 42)
        Me.txtPacketSrate1.MaxLength = 10
        Me.txtPacketSrate1.MaxLines = 0R
        Me.txtPacketSrate1.MaxValue = 0R
        Me.txtPacketSrate1.MinValue = 0R
        Me.txtPacketSrate1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketSrate1.Name = "txtPacketSrate1"
        Me.txtPacketSrate1.ShowSearchButton = False
        Me.txtPacketSrate1.Size = New System.Drawing.Size(73, 30)
        Me.txtPacketSrate1.SuppressNavigation = False
        Me.txtPacketSrate1.TabIndex = 8
        Me.txtPacketSrate1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketCrate
        '
        Me.txtPacketCrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketCrate.DecimalPlaces = 4
        Me.txtPacketCrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketCrate.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketCrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketCrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketCrate.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketCrate.InlineText = "Cosr Rate"
        Me.txtPacketCrate.IsNegativeAllowed = False
        Me.txtPacketCrate.Location = New System.Drawing.Point(179, 42)
        Me.txtPacketCrate.MaxLength = 10
        Me.txtPacketCrate.MaxLines = 0R
        Me.txtPacketCrate.MaxValue = 0R
        Me.txtPacketCrate.MinValue = 0R
        Me.txtPacketCrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketCrate.Name = "txtPacketCrate"
        Me.txtPacketCrate.ShowSearchButton = False
        Me.txtPacketCrate.Size = New System.Drawing.Size(69, 30)
        Me.txtPacketCrate.SuppressNavigation = False
        Me.txtPacketCrate.TabIndex = 6
        Me.txtPacketCrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtPacketPrate
        '
        Me.txtPacketPrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketPrate.DecimalPlaces = 4
        Me.txtPacketPrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketPrate.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketPrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketPrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketPrate.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketPrate.InlineText = "Purchase Rate"
        Me.txtPacketPrate.IsNegativeAllowed = False
        Me.txtPacketPrate.Location = New System.Drawing.Point(111, 42)
        Me.txtPacketPrate.MaxLength = 10
        Me.txtPacketPrate.MaxLines = 0R
        Me.txtPacketPrate.MaxValue = 0R
        Me.txtPacketPrate.MinValue = 0R
        Me.txtPacketPrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketPrate.Name = "txtPacketPrate"
        Me.txtPacketPrate.ShowSearchButton = False
        Me.txtPacketPrate.Size = New System.Drawing.Size(62, 30)
        Me.txtPacketPrate.SuppressNavigation = False
        Me.txtPacketPrate.TabIndex = 5
        Me.txtPacketPrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'cmbPacketPriceListPer
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.cmbPacketPriceListPer, 2)
        Me.cmbPacketPriceListPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPacketPriceListPer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPacketPriceListPer.FocusBackColor = System.Drawing.Color.White
        Me.cmbPacketPriceListPer.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPacketPriceListPer.FormattingEnabled = True
        Me.cmbPacketPriceListPer.ItemHeight = 21
        Me.cmbPacketPriceListPer.Items.AddRange(New Object() {"PRate (+)", "PRate Incl Tax", "MRP (-)", "PRate Excl Tax"})
        Me.cmbPacketPriceListPer.Location = New System.Drawing.Point(111, 119)
        Me.cmbPacketPriceListPer.Name = "cmbPacketPriceListPer"
        Me.cmbPacketPriceListPer.Size = New System.Drawing.Size(137, 29)
        Me.cmbPacketPriceListPer.StrictItemSelect = False
        Me.cmbPacketPriceListPer.SuppressNavigation = False
        Me.cmbPacketPriceListPer.TabIndex = 13
        '
        'lblPacketPRATE
        '
        Me.lblPacketPRATE.AutoSize = True
        Me.lblPacketPRATE.DisableRightButtonSwap = False
        Me.lblPacketPRATE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketPRATE.Location = New System.Drawing.Point(111, 16)
        Me.lblPacketPRATE.Name = "lblPacketPRATE"
        Me.lblPacketPRATE.SecondaryText = Nothing
        Me.lblPacketPRATE.Size = New System.Drawing.Size(62, 23)
        Me.lblPacketPRATE.TabIndex = 5
        Me.lblPacketPRATE.Text = "PRate"
        '
        'lblPacketCRate
        '
        Me.lblPacketCRate.AutoSize = True
        Me.lblPacketCRate.DisableRightButtonSwap = False
        Me.lblPacketCRate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketCRate.Location = New System.Drawing.Point(179, 0)
        Me.lblPacketCRate.Name = "lblPacketCRate"
        Me.lblPacketCRate.SecondaryText = Nothing
        Me.lblPacketCRate.Size = New System.Drawing.Size(69, 39)
        Me.lblPacketCRate.TabIndex = 26
        Me.lblPacketCRate.Text = "TaxExcl Rate"
        '
        'lblPacketMRP
        '
        Me.lblPacketMRP.AutoSize = True
        Me.lblPacketMRP.DisableRightButtonSwap = False
        Me.lblPacketMRP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketMRP.Location = New System.Drawing.Point(254, 16)
        Me.lblPacketMRP.Name = "lblPacketMRP"
        Me.lblPacketMRP.SecondaryText = Nothing
        Me.lblPacketMRP.Size = New System.Drawing.Size(59, 23)
        Me.lblPacketMRP.TabIndex = 27
        Me.lblPacketMRP.Text = "MRP"
        '
        'lblPacketSRate1
        '
        Me.lblPacketSRate1.AutoSize = True
        Me.lblPacketSRate1.DisableRightButtonSwap = False
        Me.lblPacketSRate1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketSRate1.Location = New System.Drawing.Point(319, 16)
        Me.lblPacketSRate1.Name = "lblPacketSRate1"
        Me.lblPacketSRate1.SecondaryText = Nothing
        Me.lblPacketSRate1.Size = New System.Drawing.Size(73, 23)
        Me.lblPacketSRate1.TabIndex = 28
        Me.lblPacketSRate1.Text = "SRate1"
        '
        'lblPacketSarte2
        '
        Me.lblPacketSarte2.AutoSize = True
        Me.lblPacketSarte2.DisableRightButtonSwap = False
        Me.lblPacketSarte2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketSarte2.Location = New System.Drawing.Point(398, 16)
        Me.lblPacketSarte2.Name = "lblPacketSarte2"
        Me.lblPacketSarte2.SecondaryText = Nothing
        Me.lblPacketSarte2.Size = New System.Drawing.Size(73, 23)
        Me.lblPacketSarte2.TabIndex = 29
        Me.lblPacketSarte2.Text = "SRate2"
        '
        'lblPacketSarte3
        '
        Me.lblPacketSarte3.AutoSize = True
        Me.lblPacketSarte3.DisableRightButtonSwap = False
        Me.lblPacketSarte3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketSarte3.Location = New System.Drawing.Point(477, 16)
        Me.lblPacketSarte3.Name = "lblPacketSarte3"
        Me.lblPacketSarte3.SecondaryText = Nothing
        Me.lblPacketSarte3.Size = New System.Drawing.Size(73, 23)
        Me.lblPacketSarte3.TabIndex = 30
        Me.lblPacketSarte3.Text = "SRate3"
        '
        'lblPacketSarte4
        '
        Me.lblPacketSarte4.AutoSize = True
        Me.lblPacketSarte4.DisableRightButtonSwap = False
        Me.lblPacketSarte4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketSarte4.Location = New System.Drawing.Point(556, 16)
        Me.lblPacketSarte4.Name = "lblPacketSarte4"
        Me.lblPacketSarte4.SecondaryText = Nothing
        Me.lblPacketSarte4.Size = New System.Drawing.Size(73, 23)
        Me.lblPacketSarte4.TabIndex = 31
        Me.lblPacketSarte4.Text = "SRate4"
        '
        'lblPacketSrate5
        '
        Me.lblPacketSrate5.AutoSize = True
        Me.lblPacketSrate5.DisableRightButtonSwap = False
        Me.lblPacketSrate5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketSrate5.Location = New System.Drawing.Point(635, 16)
        Me.lblPacketSrate5.Name = "lblPacketSrate5"
        Me.lblPacketSrate5.SecondaryText = Nothing
        Me.lblPacketSrate5.Size = New System.Drawing.Size(79, 23)
        Me.lblPacketSrate5.TabIndex = 32
        Me.lblPacketSrate5.Text = "SRate5"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.TableLayoutPanel4.SetColumnSpan(Me.LabelDCS4, 2)
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 78)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(170, 38)
        Me.LabelDCS4.TabIndex = 33
        Me.LabelDCS4.Text = "Tax Incl Rate"
        Me.LabelDCS4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxInclusiveRatePacket
        '
        Me.txtTaxInclusiveRatePacket.AutoSize = True
        Me.txtTaxInclusiveRatePacket.DisableRightButtonSwap = False
        Me.txtTaxInclusiveRatePacket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxInclusiveRatePacket.Location = New System.Drawing.Point(179, 78)
        Me.txtTaxInclusiveRatePacket.Name = "txtTaxInclusiveRatePacket"
        Me.txtTaxInclusiveRatePacket.SecondaryText = Nothing
        Me.txtTaxInclusiveRatePacket.Size = New System.Drawing.Size(69, 38)
        Me.txtTaxInclusiveRatePacket.TabIndex = 34
        Me.txtTaxInclusiveRatePacket.Text = "0.00"
        Me.txtTaxInclusiveRatePacket.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlPacketBatch
        '
        Me.pnlPacketBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPacketBatch.Controls.Add(Me.TableLayoutPanel3)
        Me.pnlPacketBatch.Location = New System.Drawing.Point(3, 1)
        Me.pnlPacketBatch.Name = "pnlPacketBatch"
        Me.pnlPacketBatch.Size = New System.Drawing.Size(719, 63)
        Me.pnlPacketBatch.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 7
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.91771!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.53417!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblPacketbatchCode, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPacketUnit, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtPacketBatchCode, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbPacketUnit, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPacketConversion, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtPacketConversion, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.chkAutoCalculate, 3, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(717, 61)
        Me.TableLayoutPanel3.TabIndex = 17
        '
        'lblPacketbatchCode
        '
        Me.lblPacketbatchCode.AutoSize = True
        Me.lblPacketbatchCode.DisableRightButtonSwap = False
        Me.lblPacketbatchCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketbatchCode.Location = New System.Drawing.Point(3, 7)
        Me.lblPacketbatchCode.Name = "lblPacketbatchCode"
        Me.lblPacketbatchCode.SecondaryText = Nothing
        Me.lblPacketbatchCode.Size = New System.Drawing.Size(96, 23)
        Me.lblPacketbatchCode.TabIndex = 100
        Me.lblPacketbatchCode.Text = "BatchCode"
        '
        'lblPacketUnit
        '
        Me.lblPacketUnit.AutoSize = True
        Me.lblPacketUnit.DisableRightButtonSwap = False
        Me.lblPacketUnit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketUnit.Location = New System.Drawing.Point(105, 7)
        Me.lblPacketUnit.Name = "lblPacketUnit"
        Me.lblPacketUnit.SecondaryText = Nothing
        Me.lblPacketUnit.Size = New System.Drawing.Size(96, 23)
        Me.lblPacketUnit.TabIndex = 256
        Me.lblPacketUnit.Text = "Unit"
        '
        'txtPacketBatchCode
        '
        Me.txtPacketBatchCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtPacketBatchCode.DecimalPlaces = 0
        Me.txtPacketBatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketBatchCode.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketBatchCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketBatchCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketBatchCode.ForeColor = System.Drawing.Color.Silver
        Me.txtPacketBatchCode.InlineText = Nothing
        Me.txtPacketBatchCode.IsNegativeAllowed = False
        Me.txtPacketBatchCode.Location = New System.Drawing.Point(3, 33)
        Me.txtPacketBatchCode.MaxLength = 25
        Me.txtPacketBatchCode.MaxLines = 0R
        Me.txtPacketBatchCode.MaxValue = 0R
        Me.txtPacketBatchCode.MinValue = 0R
        Me.txtPacketBatchCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketBatchCode.Name = "txtPacketBatchCode"
        Me.txtPacketBatchCode.ShowSearchButton = False
        Me.txtPacketBatchCode.Size = New System.Drawing.Size(96, 30)
        Me.txtPacketBatchCode.SuppressNavigation = False
        Me.txtPacketBatchCode.TabIndex = 1
        Me.txtPacketBatchCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'cmbPacketUnit
        '
        Me.cmbPacketUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPacketUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbPacketUnit.Enabled = False
        Me.cmbPacketUnit.FocusBackColor = System.Drawing.Color.White
        Me.cmbPacketUnit.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPacketUnit.FormattingEnabled = True
        Me.cmbPacketUnit.Location = New System.Drawing.Point(105, 33)
        Me.cmbPacketUnit.Name = "cmbPacketUnit"
        Me.cmbPacketUnit.Size = New System.Drawing.Size(96, 25)
        Me.cmbPacketUnit.StrictItemSelect = False
        Me.cmbPacketUnit.SuppressNavigation = False
        Me.cmbPacketUnit.TabIndex = 2
        '
        'lblPacketConversion
        '
        Me.lblPacketConversion.AutoSize = True
        Me.lblPacketConversion.DisableRightButtonSwap = False
        Me.lblPacketConversion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPacketConversion.Location = New System.Drawing.Point(207, 7)
        Me.lblPacketConversion.Name = "lblPacketConversion"
        Me.lblPacketConversion.SecondaryText = Nothing
        Me.lblPacketConversion.Size = New System.Drawing.Size(96, 23)
        Me.lblPacketConversion.TabIndex = 525
        Me.lblPacketConversion.Text = "Conversion"
        '
        'txtPacketConversion
        '
        Me.txtPacketConversion.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPacketConversion.DecimalPlaces = 2
        Me.txtPacketConversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPacketConversion.FocusBackColor = System.Drawing.Color.White
        Me.txtPacketConversion.FocusForeColor = System.Drawing.Color.Black
        Me.txtPacketConversion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPacketConversion.InlineText = Nothing
        Me.txtPacketConversion.IsNegativeAllowed = False
        Me.txtPacketConversion.Location = New System.Drawing.Point(207, 33)
        Me.txtPacketConversion.MaxLength = 50
        Me.txtPacketConversion.MaxLines = 0R
        Me.txtPacketConversion.MaxValue = 0R
        Me.txtPacketConversion.MinValue = 0R
        Me.txtPacketConversion.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPacketConversion.Name = "txtPacketConversion"
        Me.txtPacketConversion.ShowSearchButton = False
        Me.txtPacketConversion.Size = New System.Drawing.Size(96, 30)
        Me.txtPacketConversion.SuppressNavigation = False
        Me.txtPacketConversion.TabIndex = 3
        Me.txtPacketConversion.Text = "1"
        Me.txtPacketConversion.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'chkAutoCalculate
        '
        Me.chkAutoCalculate.AutoSize = True
        Me.chkAutoCalculate.Location = New System.Drawing.Point(309, 33)
        Me.chkAutoCalculate.Name = "chkAutoCalculate"
        Me.chkAutoCalculate.Size = New System.Drawing.Size(139, 25)
        Me.chkAutoCalculate.TabIndex = 4
        Me.chkAutoCalculate.Text = "AutoCalculate"
        Me.chkAutoCalculate.UseVisualStyleBackColor = True
        '
        'tbpBox
        '
        Me.tbpBox.Controls.Add(Me.pnlRateBox)
        Me.tbpBox.Controls.Add(Me.pnlBoxBatch)
        Me.tbpBox.Location = New System.Drawing.Point(4, 30)
        Me.tbpBox.Name = "tbpBox"
        Me.tbpBox.Size = New System.Drawing.Size(729, 225)
        Me.tbpBox.TabIndex = 2
        Me.tbpBox.Text = "Batch For Box"
        Me.tbpBox.UseVisualStyleBackColor = True
        '
        'pnlRateBox
        '
        Me.pnlRateBox.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlRateBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRateBox.Controls.Add(Me.TableLayoutPanel6)
        Me.pnlRateBox.Location = New System.Drawing.Point(3, 68)
        Me.pnlRateBox.Name = "pnlRateBox"
        Me.pnlRateBox.Size = New System.Drawing.Size(719, 157)
        Me.pnlRateBox.TabIndex = 1
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 9
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.11899!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.519367!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.4993!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.099395!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.15259!))
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate5Per, 8, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate4Per, 7, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate2Per, 5, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxMRPPer, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate3Per, 6, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate5, 8, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate1Per, 4, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate4, 7, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxItemRates, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblPriceListPer, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxMRP, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate3, 6, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate2, 5, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxSrate1, 4, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxCrate, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.txtBoxPrate, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.cmbBoxPriceliSt, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxPrate, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxCrate, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxMRP, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxSrate1, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxSrate2, 5, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxSrate3, 6, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxSrate4, 7, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblBoxSrate5, 8, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtTaxInclusiveRateBox, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelDCS5, 0, 2)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(717, 155)
        Me.TableLayoutPanel6.TabIndex = 103
        '
        'txtBoxSrate5Per
        '
        Me.txtBoxSrate5Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate5Per.DecimalPlaces = 2
        Me.txtBoxSrate5Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate5Per.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate5Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate5Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate5Per.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate5Per.InlineText = Nothing
        Me.txtBoxSrate5Per.IsNegativeAllowed = False
        Me.txtBoxSrate5Per.Location = New System.Drawing.Point(635, 116)
        Me.txtBoxSrate5Per.MaxLength = 10
        Me.txtBoxSrate5Per.MaxLines = 0R
        Me.txtBoxSrate5Per.MaxValue = 0R
        Me.txtBoxSrate5Per.MinValue = 0R
        Me.txtBoxSrate5Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate5Per.Name = "txtBoxSrate5Per"
        Me.txtBoxSrate5Per.ShowSearchButton = False
        Me.txtBoxSrate5Per.Size = New System.Drawing.Size(79, 30)
        Me.txtBoxSrate5Per.SuppressNavigation = False
        Me.txtBoxSrate5Per.TabIndex = 19
        Me.txtBoxSrate5Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate4Per
        '
        Me.txtBoxSrate4Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate4Per.DecimalPlaces = 2
        Me.txtBoxSrate4Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate4Per.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate4Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate4Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate4Per.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate4Per.InlineText = Nothing
        Me.txtBoxSrate4Per.IsNegativeAllowed = False
        Me.txtBoxSrate4Per.Location = New System.Drawing.Point(556, 116)
        Me.txtBoxSrate4Per.MaxLength = 10
        Me.txtBoxSrate4Per.MaxLines = 0R
        Me.txtBoxSrate4Per.MaxValue = 0R
        Me.txtBoxSrate4Per.MinValue = 0R
        Me.txtBoxSrate4Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate4Per.Name = "txtBoxSrate4Per"
        Me.txtBoxSrate4Per.ShowSearchButton = False
        Me.txtBoxSrate4Per.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate4Per.SuppressNavigation = False
        Me.txtBoxSrate4Per.TabIndex = 18
        Me.txtBoxSrate4Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate2Per
        '
        Me.txtBoxSrate2Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate2Per.DecimalPlaces = 2
        Me.txtBoxSrate2Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate2Per.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate2Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate2Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate2Per.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate2Per.InlineText = Nothing
        Me.txtBoxSrate2Per.IsNegativeAllowed = False
        Me.txtBoxSrate2Per.Location = New System.Drawing.Point(398, 116)
        Me.txtBoxSrate2Per.MaxLength = 10
        Me.txtBoxSrate2Per.MaxLines = 0R
        Me.txtBoxSrate2Per.MaxValue = 0R
        Me.txtBoxSrate2Per.MinValue = 0R
        Me.txtBoxSrate2Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate2Per.Name = "txtBoxSrate2Per"
        Me.txtBoxSrate2Per.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBoxSrate2Per.ShowSearchButton = False
        Me.txtBoxSrate2Per.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate2Per.SuppressNavigation = False
        Me.txtBoxSrate2Per.TabIndex = 16
        Me.txtBoxSrate2Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxMRPPer
        '
        Me.txtBoxMRPPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxMRPPer.DecimalPlaces = 2
        Me.txtBoxMRPPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxMRPPer.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxMRPPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxMRPPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxMRPPer.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxMRPPer.InlineText = Nothing
        Me.txtBoxMRPPer.IsNegativeAllowed = False
        Me.txtBoxMRPPer.Location = New System.Drawing.Point(254, 116)
        Me.txtBoxMRPPer.MaxLength = 10
        Me.txtBoxMRPPer.MaxLines = 0R
        Me.txtBoxMRPPer.MaxValue = 0R
        Me.txtBoxMRPPer.MinValue = 0R
        Me.txtBoxMRPPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxMRPPer.Name = "txtBoxMRPPer"
        Me.txtBoxMRPPer.ShowSearchButton = False
        Me.txtBoxMRPPer.Size = New System.Drawing.Size(59, 30)
        Me.txtBoxMRPPer.SuppressNavigation = False
        Me.txtBoxMRPPer.TabIndex = 14
        Me.txtBoxMRPPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtBoxMRPPer.Visible = False
        '
        'txtBoxSrate3Per
        '
        Me.txtBoxSrate3Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate3Per.DecimalPlaces = 2
        Me.txtBoxSrate3Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate3Per.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate3Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate3Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate3Per.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate3Per.InlineText = Nothing
        Me.txtBoxSrate3Per.IsNegativeAllowed = False
        Me.txtBoxSrate3Per.Location = New System.Drawing.Point(477, 116)
        Me.txtBoxSrate3Per.MaxLength = 10
        Me.txtBoxSrate3Per.MaxLines = 0R
        Me.txtBoxSrate3Per.MaxValue = 0R
        Me.txtBoxSrate3Per.MinValue = 0R
        Me.txtBoxSrate3Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate3Per.Name = "txtBoxSrate3Per"
        Me.txtBoxSrate3Per.ShowSearchButton = False
        Me.txtBoxSrate3Per.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate3Per.SuppressNavigation = False
        Me.txtBoxSrate3Per.TabIndex = 17
        Me.txtBoxSrate3Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate5
        '
        Me.txtBoxSrate5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate5.DecimalPlaces = 4
        Me.txtBoxSrate5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate5.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate5.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate5.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate5.InlineText = "SRate 5"
        Me.txtBoxSrate5.IsNegativeAllowed = False
        Me.txtBoxSrate5.Location = New System.Drawing.Point(635, 45)
        Me.txtBoxSrate5.MaxLength = 10
        Me.txtBoxSrate5.MaxLines = 0R
        Me.txtBoxSrate5.MaxValue = 0R
        Me.txtBoxSrate5.MinValue = 0R
        Me.txtBoxSrate5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate5.Name = "txtBoxSrate5"
        Me.txtBoxSrate5.ShowSearchButton = False
        Me.txtBoxSrate5.Size = New System.Drawing.Size(79, 30)
        Me.txtBoxSrate5.SuppressNavigation = False
        Me.txtBoxSrate5.TabIndex = 12
        Me.txtBoxSrate5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate1Per
        '
        Me.txtBoxSrate1Per.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate1Per.DecimalPlaces = 2
        Me.txtBoxSrate1Per.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate1Per.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate1Per.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate1Per.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate1Per.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate1Per.InlineText = Nothing
        Me.txtBoxSrate1Per.IsNegativeAllowed = False
        Me.txtBoxSrate1Per.Location = New System.Drawing.Point(319, 116)
        Me.txtBoxSrate1Per.MaxLength = 10
        Me.txtBoxSrate1Per.MaxLines = 0R
        Me.txtBoxSrate1Per.MaxValue = 0R
        Me.txtBoxSrate1Per.MinValue = 0R
        Me.txtBoxSrate1Per.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate1Per.Name = "txtBoxSrate1Per"
        Me.txtBoxSrate1Per.ShowSearchButton = False
        Me.txtBoxSrate1Per.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate1Per.SuppressNavigation = False
        Me.txtBoxSrate1Per.TabIndex = 15
        Me.txtBoxSrate1Per.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate4
        '
        Me.txtBoxSrate4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate4.DecimalPlaces = 4
        Me.txtBoxSrate4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate4.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate4.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate4.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate4.InlineText = "SRate 4"
        Me.txtBoxSrate4.IsNegativeAllowed = False
        Me.txtBoxSrate4.Location = New System.Drawing.Point(556, 45)
        Me.txtBoxSrate4.MaxLength = 10
        Me.txtBoxSrate4.MaxLines = 0R
        Me.txtBoxSrate4.MaxValue = 0R
        Me.txtBoxSrate4.MinValue = 0R
        Me.txtBoxSrate4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate4.Name = "txtBoxSrate4"
        Me.txtBoxSrate4.ShowSearchButton = False
        Me.txtBoxSrate4.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate4.SuppressNavigation = False
        Me.txtBoxSrate4.TabIndex = 11
        Me.txtBoxSrate4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblBoxItemRates
        '
        Me.lblBoxItemRates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBoxItemRates.AutoSize = True
        Me.lblBoxItemRates.DisableRightButtonSwap = False
        Me.lblBoxItemRates.Location = New System.Drawing.Point(10, 42)
        Me.lblBoxItemRates.Name = "lblBoxItemRates"
        Me.lblBoxItemRates.SecondaryText = Nothing
        Me.lblBoxItemRates.Size = New System.Drawing.Size(95, 23)
        Me.lblBoxItemRates.TabIndex = 24
        Me.lblBoxItemRates.Text = "Item Rates:"
        '
        'lblPriceListPer
        '
        Me.lblPriceListPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPriceListPer.AutoSize = True
        Me.lblPriceListPer.DisableRightButtonSwap = False
        Me.lblPriceListPer.Location = New System.Drawing.Point(14, 113)
        Me.lblPriceListPer.Name = "lblPriceListPer"
        Me.lblPriceListPer.SecondaryText = Nothing
        Me.lblPriceListPer.Size = New System.Drawing.Size(91, 23)
        Me.lblPriceListPer.TabIndex = 23
        Me.lblPriceListPer.Text = "Price List%"
        '
        'txtBoxMRP
        '
        Me.txtBoxMRP.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxMRP.DecimalPlaces = 4
        Me.txtBoxMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxMRP.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxMRP.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxMRP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxMRP.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxMRP.InlineText = "MRP"
        Me.txtBoxMRP.IsNegativeAllowed = False
        Me.txtBoxMRP.Location = New System.Drawing.Point(254, 45)
        Me.txtBoxMRP.MaxLength = 10
        Me.txtBoxMRP.MaxLines = 0R
        Me.txtBoxMRP.MaxValue = 0R
        Me.txtBoxMRP.MinValue = 0R
        Me.txtBoxMRP.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxMRP.Name = "txtBoxMRP"
        Me.txtBoxMRP.ShowSearchButton = False
        Me.txtBoxMRP.Size = New System.Drawing.Size(59, 30)
        Me.txtBoxMRP.SuppressNavigation = False
        Me.txtBoxMRP.TabIndex = 7
        Me.txtBoxMRP.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate3
        '
        Me.txtBoxSrate3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate3.DecimalPlaces = 4
        Me.txtBoxSrate3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate3.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate3.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate3.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate3.InlineText = "SRate 3"
        Me.txtBoxSrate3.IsNegativeAllowed = False
        Me.txtBoxSrate3.Location = New System.Drawing.Point(477, 45)
        Me.txtBoxSrate3.MaxLength = 10
        Me.txtBoxSrate3.MaxLines = 0R
        Me.txtBoxSrate3.MaxValue = 0R
        Me.txtBoxSrate3.MinValue = 0R
        Me.txtBoxSrate3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate3.Name = "txtBoxSrate3"
        Me.txtBoxSrate3.ShowSearchButton = False
        Me.txtBoxSrate3.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate3.SuppressNavigation = False
        Me.txtBoxSrate3.TabIndex = 10
        Me.txtBoxSrate3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate2
        '
        Me.txtBoxSrate2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate2.DecimalPlaces = 4
        Me.txtBoxSrate2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate2.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate2.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate2.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate2.InlineText = "SRate 2"
        Me.txtBoxSrate2.IsNegativeAllowed = False
        Me.txtBoxSrate2.Location = New System.Drawing.Point(398, 45)
        Me.txtBoxSrate2.MaxLength = 10
        Me.txtBoxSrate2.MaxLines = 0R
        Me.txtBoxSrate2.MaxValue = 0R
        Me.txtBoxSrate2.MinValue = 0R
        Me.txtBoxSrate2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate2.Name = "txtBoxSrate2"
        Me.txtBoxSrate2.ShowSearchButton = False
        Me.txtBoxSrate2.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate2.SuppressNavigation = False
        Me.txtBoxSrate2.TabIndex = 9
        Me.txtBoxSrate2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxSrate1
        '
        Me.txtBoxSrate1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxSrate1.DecimalPlaces = 4
        Me.txtBoxSrate1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxSrate1.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxSrate1.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxSrate1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxSrate1.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxSrate1.InlineText = "SRate 1"
        Me.txtBoxSrate1.IsNegativeAllowed = False
        Me.txtBoxSrate1.Location = New System.Drawing.Point(319, 45)
        Me.txtBoxSrate1.MaxLength = 10
        Me.txtBoxSrate1.MaxLines = 0R
        Me.txtBoxSrate1.MaxValue = 0R
        Me.txtBoxSrate1.MinValue = 0R
        Me.txtBoxSrate1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxSrate1.Name = "txtBoxSrate1"
        Me.txtBoxSrate1.ShowSearchButton = False
        Me.txtBoxSrate1.Size = New System.Drawing.Size(73, 30)
        Me.txtBoxSrate1.SuppressNavigation = False
        Me.txtBoxSrate1.TabIndex = 8
        Me.txtBoxSrate1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxCrate
        '
        Me.txtBoxCrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxCrate.DecimalPlaces = 4
        Me.txtBoxCrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxCrate.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxCrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxCrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxCrate.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxCrate.InlineText = "Cosr Rate"
        Me.txtBoxCrate.IsNegativeAllowed = False
        Me.txtBoxCrate.Location = New System.Drawing.Point(179, 45)
        Me.txtBoxCrate.MaxLength = 10
        Me.txtBoxCrate.MaxLines = 0R
        Me.txtBoxCrate.MaxValue = 0R
        Me.txtBoxCrate.MinValue = 0R
        Me.txtBoxCrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxCrate.Name = "txtBoxCrate"
        Me.txtBoxCrate.ShowSearchButton = False
        Me.txtBoxCrate.Size = New System.Drawing.Size(69, 30)
        Me.txtBoxCrate.SuppressNavigation = False
        Me.txtBoxCrate.TabIndex = 6
        Me.txtBoxCrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtBoxPrate
        '
        Me.txtBoxPrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxPrate.DecimalPlaces = 4
        Me.txtBoxPrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxPrate.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxPrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxPrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxPrate.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxPrate.InlineText = "Purchase Rate"
        Me.txtBoxPrate.IsNegativeAllowed = False
        Me.txtBoxPrate.Location = New System.Drawing.Point(111, 45)
        Me.txtBoxPrate.MaxLength = 10
        Me.txtBoxPrate.MaxLines = 0R
        Me.txtBoxPrate.MaxValue = 0R
        Me.txtBoxPrate.MinValue = 0R
        Me.txtBoxPrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxPrate.Name = "txtBoxPrate"
        Me.txtBoxPrate.ShowSearchButton = False
        Me.txtBoxPrate.Size = New System.Drawing.Size(62, 30)
        Me.txtBoxPrate.SuppressNavigation = False
        Me.txtBoxPrate.TabIndex = 5
        Me.txtBoxPrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'cmbBoxPriceliSt
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.cmbBoxPriceliSt, 2)
        Me.cmbBoxPriceliSt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBoxPriceliSt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxPriceliSt.FocusBackColor = System.Drawing.Color.White
        Me.cmbBoxPriceliSt.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBoxPriceliSt.FormattingEnabled = True
        Me.cmbBoxPriceliSt.ItemHeight = 21
        Me.cmbBoxPriceliSt.Items.AddRange(New Object() {"PRate (+)", "PRate Incl Tax (+)", "MRP (-)", "PRate Excl Tax (+)"})
        Me.cmbBoxPriceliSt.Location = New System.Drawing.Point(111, 116)
        Me.cmbBoxPriceliSt.Name = "cmbBoxPriceliSt"
        Me.cmbBoxPriceliSt.Size = New System.Drawing.Size(137, 29)
        Me.cmbBoxPriceliSt.StrictItemSelect = False
        Me.cmbBoxPriceliSt.SuppressNavigation = False
        Me.cmbBoxPriceliSt.TabIndex = 13
        '
        'lblBoxPrate
        '
        Me.lblBoxPrate.AutoSize = True
        Me.lblBoxPrate.DisableRightButtonSwap = False
        Me.lblBoxPrate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxPrate.Location = New System.Drawing.Point(111, 19)
        Me.lblBoxPrate.Name = "lblBoxPrate"
        Me.lblBoxPrate.SecondaryText = Nothing
        Me.lblBoxPrate.Size = New System.Drawing.Size(62, 23)
        Me.lblBoxPrate.TabIndex = 5
        Me.lblBoxPrate.Text = "PRate"
        '
        'lblBoxCrate
        '
        Me.lblBoxCrate.AutoSize = True
        Me.lblBoxCrate.DisableRightButtonSwap = False
        Me.lblBoxCrate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxCrate.Location = New System.Drawing.Point(179, 0)
        Me.lblBoxCrate.Name = "lblBoxCrate"
        Me.lblBoxCrate.SecondaryText = Nothing
        Me.lblBoxCrate.Size = New System.Drawing.Size(69, 42)
        Me.lblBoxCrate.TabIndex = 26
        Me.lblBoxCrate.Text = "TaxExcl Rate"
        '
        'lblBoxMRP
        '
        Me.lblBoxMRP.AutoSize = True
        Me.lblBoxMRP.DisableRightButtonSwap = False
        Me.lblBoxMRP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxMRP.Location = New System.Drawing.Point(254, 19)
        Me.lblBoxMRP.Name = "lblBoxMRP"
        Me.lblBoxMRP.SecondaryText = Nothing
        Me.lblBoxMRP.Size = New System.Drawing.Size(59, 23)
        Me.lblBoxMRP.TabIndex = 27
        Me.lblBoxMRP.Text = "MRP"
        '
        'lblBoxSrate1
        '
        Me.lblBoxSrate1.AutoSize = True
        Me.lblBoxSrate1.DisableRightButtonSwap = False
        Me.lblBoxSrate1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxSrate1.Location = New System.Drawing.Point(319, 19)
        Me.lblBoxSrate1.Name = "lblBoxSrate1"
        Me.lblBoxSrate1.SecondaryText = Nothing
        Me.lblBoxSrate1.Size = New System.Drawing.Size(73, 23)
        Me.lblBoxSrate1.TabIndex = 28
        Me.lblBoxSrate1.Text = "SRate1"
        '
        'lblBoxSrate2
        '
        Me.lblBoxSrate2.AutoSize = True
        Me.lblBoxSrate2.DisableRightButtonSwap = False
        Me.lblBoxSrate2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxSrate2.Location = New System.Drawing.Point(398, 19)
        Me.lblBoxSrate2.Name = "lblBoxSrate2"
        Me.lblBoxSrate2.SecondaryText = Nothing
        Me.lblBoxSrate2.Size = New System.Drawing.Size(73, 23)
        Me.lblBoxSrate2.TabIndex = 29
        Me.lblBoxSrate2.Text = "SRate2"
        '
        'lblBoxSrate3
        '
        Me.lblBoxSrate3.AutoSize = True
        Me.lblBoxSrate3.DisableRightButtonSwap = False
        Me.lblBoxSrate3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxSrate3.Location = New System.Drawing.Point(477, 19)
        Me.lblBoxSrate3.Name = "lblBoxSrate3"
        Me.lblBoxSrate3.SecondaryText = Nothing
        Me.lblBoxSrate3.Size = New System.Drawing.Size(73, 23)
        Me.lblBoxSrate3.TabIndex = 30
        Me.lblBoxSrate3.Text = "SRate3"
        '
        'lblBoxSrate4
        '
        Me.lblBoxSrate4.AutoSize = True
        Me.lblBoxSrate4.DisableRightButtonSwap = False
        Me.lblBoxSrate4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxSrate4.Location = New System.Drawing.Point(556, 19)
        Me.lblBoxSrate4.Name = "lblBoxSrate4"
        Me.lblBoxSrate4.SecondaryText = Nothing
        Me.lblBoxSrate4.Size = New System.Drawing.Size(73, 23)
        Me.lblBoxSrate4.TabIndex = 31
        Me.lblBoxSrate4.Text = "SRate4"
        '
        'lblBoxSrate5
        '
        Me.lblBoxSrate5.AutoSize = True
        Me.lblBoxSrate5.DisableRightButtonSwap = False
        Me.lblBoxSrate5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxSrate5.Location = New System.Drawing.Point(635, 19)
        Me.lblBoxSrate5.Name = "lblBoxSrate5"
        Me.lblBoxSrate5.SecondaryText = Nothing
        Me.lblBoxSrate5.Size = New System.Drawing.Size(79, 23)
        Me.lblBoxSrate5.TabIndex = 32
        Me.lblBoxSrate5.Text = "SRate5"
        '
        'txtTaxInclusiveRateBox
        '
        Me.txtTaxInclusiveRateBox.AutoSize = True
        Me.txtTaxInclusiveRateBox.DisableRightButtonSwap = False
        Me.txtTaxInclusiveRateBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxInclusiveRateBox.Location = New System.Drawing.Point(179, 84)
        Me.txtTaxInclusiveRateBox.Name = "txtTaxInclusiveRateBox"
        Me.txtTaxInclusiveRateBox.SecondaryText = Nothing
        Me.txtTaxInclusiveRateBox.Size = New System.Drawing.Size(69, 29)
        Me.txtTaxInclusiveRateBox.TabIndex = 34
        Me.txtTaxInclusiveRateBox.Text = "000"
        Me.txtTaxInclusiveRateBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.TableLayoutPanel6.SetColumnSpan(Me.LabelDCS5, 2)
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 84)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(170, 29)
        Me.LabelDCS5.TabIndex = 33
        Me.LabelDCS5.Text = "Tax Incl Rate"
        Me.LabelDCS5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlBoxBatch
        '
        Me.pnlBoxBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBoxBatch.Controls.Add(Me.TableLayoutPanel5)
        Me.pnlBoxBatch.Location = New System.Drawing.Point(3, 1)
        Me.pnlBoxBatch.Name = "pnlBoxBatch"
        Me.pnlBoxBatch.Size = New System.Drawing.Size(719, 63)
        Me.pnlBoxBatch.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 7
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.64156!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.810321!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel5.Controls.Add(Me.lblBoxBatchCode, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblBoxUnit, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtBoxBatchCode, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.cmbBoxUnit, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblBoxConversion, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtBoxConversion, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.chkBoxAutocalculate, 3, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(717, 61)
        Me.TableLayoutPanel5.TabIndex = 18
        '
        'lblBoxBatchCode
        '
        Me.lblBoxBatchCode.AutoSize = True
        Me.lblBoxBatchCode.DisableRightButtonSwap = False
        Me.lblBoxBatchCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxBatchCode.Location = New System.Drawing.Point(3, 7)
        Me.lblBoxBatchCode.Name = "lblBoxBatchCode"
        Me.lblBoxBatchCode.SecondaryText = Nothing
        Me.lblBoxBatchCode.Size = New System.Drawing.Size(96, 23)
        Me.lblBoxBatchCode.TabIndex = 101
        Me.lblBoxBatchCode.Text = "BatchCode"
        '
        'lblBoxUnit
        '
        Me.lblBoxUnit.AutoSize = True
        Me.lblBoxUnit.DisableRightButtonSwap = False
        Me.lblBoxUnit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxUnit.Location = New System.Drawing.Point(105, 7)
        Me.lblBoxUnit.Name = "lblBoxUnit"
        Me.lblBoxUnit.SecondaryText = Nothing
        Me.lblBoxUnit.Size = New System.Drawing.Size(96, 23)
        Me.lblBoxUnit.TabIndex = 1
        Me.lblBoxUnit.Text = "Unit"
        '
        'txtBoxBatchCode
        '
        Me.txtBoxBatchCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AlphaNumeric
        Me.txtBoxBatchCode.DecimalPlaces = 0
        Me.txtBoxBatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxBatchCode.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxBatchCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxBatchCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxBatchCode.ForeColor = System.Drawing.Color.Silver
        Me.txtBoxBatchCode.InlineText = Nothing
        Me.txtBoxBatchCode.IsNegativeAllowed = False
        Me.txtBoxBatchCode.Location = New System.Drawing.Point(3, 33)
        Me.txtBoxBatchCode.MaxLength = 25
        Me.txtBoxBatchCode.MaxLines = 0R
        Me.txtBoxBatchCode.MaxValue = 0R
        Me.txtBoxBatchCode.MinValue = 0R
        Me.txtBoxBatchCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxBatchCode.Name = "txtBoxBatchCode"
        Me.txtBoxBatchCode.ShowSearchButton = False
        Me.txtBoxBatchCode.Size = New System.Drawing.Size(96, 30)
        Me.txtBoxBatchCode.SuppressNavigation = False
        Me.txtBoxBatchCode.TabIndex = 1
        Me.txtBoxBatchCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'cmbBoxUnit
        '
        Me.cmbBoxUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBoxUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbBoxUnit.Enabled = False
        Me.cmbBoxUnit.FocusBackColor = System.Drawing.Color.White
        Me.cmbBoxUnit.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBoxUnit.FormattingEnabled = True
        Me.cmbBoxUnit.Location = New System.Drawing.Point(105, 33)
        Me.cmbBoxUnit.Name = "cmbBoxUnit"
        Me.cmbBoxUnit.Size = New System.Drawing.Size(96, 25)
        Me.cmbBoxUnit.StrictItemSelect = False
        Me.cmbBoxUnit.SuppressNavigation = False
        Me.cmbBoxUnit.TabIndex = 2
        '
        'lblBoxConversion
        '
        Me.lblBoxConversion.AutoSize = True
        Me.lblBoxConversion.DisableRightButtonSwap = False
        Me.lblBoxConversion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBoxConversion.Location = New System.Drawing.Point(207, 7)
        Me.lblBoxConversion.Name = "lblBoxConversion"
        Me.lblBoxConversion.SecondaryText = Nothing
        Me.lblBoxConversion.Size = New System.Drawing.Size(96, 23)
        Me.lblBoxConversion.TabIndex = 2
        Me.lblBoxConversion.Text = "Conversion"
        '
        'txtBoxConversion
        '
        Me.txtBoxConversion.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtBoxConversion.DecimalPlaces = 2
        Me.txtBoxConversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBoxConversion.FocusBackColor = System.Drawing.Color.White
        Me.txtBoxConversion.FocusForeColor = System.Drawing.Color.Black
        Me.txtBoxConversion.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBoxConversion.InlineText = Nothing
        Me.txtBoxConversion.IsNegativeAllowed = False
        Me.txtBoxConversion.Location = New System.Drawing.Point(207, 33)
        Me.txtBoxConversion.MaxLength = 50
        Me.txtBoxConversion.MaxLines = 0R
        Me.txtBoxConversion.MaxValue = 0R
        Me.txtBoxConversion.MinValue = 0R
        Me.txtBoxConversion.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBoxConversion.Name = "txtBoxConversion"
        Me.txtBoxConversion.ShowSearchButton = False
        Me.txtBoxConversion.Size = New System.Drawing.Size(96, 30)
        Me.txtBoxConversion.SuppressNavigation = False
        Me.txtBoxConversion.TabIndex = 3
        Me.txtBoxConversion.Text = "1"
        Me.txtBoxConversion.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'chkBoxAutocalculate
        '
        Me.chkBoxAutocalculate.AutoSize = True
        Me.chkBoxAutocalculate.Location = New System.Drawing.Point(309, 33)
        Me.chkBoxAutocalculate.Name = "chkBoxAutocalculate"
        Me.chkBoxAutocalculate.Size = New System.Drawing.Size(139, 25)
        Me.chkBoxAutocalculate.TabIndex = 4
        Me.chkBoxAutocalculate.Text = "AutoCalculate"
        Me.chkBoxAutocalculate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 1
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVsearch, 0, 0)
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(4, 396)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 1
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(728, 114)
        Me.TableLayoutPanelDCS1.TabIndex = 102
        '
        'DGVsearch
        '
        Me.DGVsearch.AllowUserToAddRows = False
        Me.DGVsearch.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.DGVsearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVsearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVsearch.Location = New System.Drawing.Point(3, 5)
        Me.DGVsearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGVsearch.MinimumSize = New System.Drawing.Size(14, 0)
        Me.DGVsearch.Name = "DGVsearch"
        Me.DGVsearch.ReadOnly = True
        Me.DGVsearch.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVsearch.Size = New System.Drawing.Size(722, 104)
        Me.DGVsearch.TabIndex = 89
        Me.DGVsearch.TabStop = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.delete_NW
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(494, 349)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(109, 41)
        Me.btnDelete.TabIndex = 27
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblBatchUniquePiece
        '
        Me.lblBatchUniquePiece.AutoSize = True
        Me.lblBatchUniquePiece.DisableRightButtonSwap = False
        Me.lblBatchUniquePiece.Location = New System.Drawing.Point(5, 350)
        Me.lblBatchUniquePiece.Name = "lblBatchUniquePiece"
        Me.lblBatchUniquePiece.SecondaryText = Nothing
        Me.lblBatchUniquePiece.Size = New System.Drawing.Size(19, 23)
        Me.lblBatchUniquePiece.TabIndex = 105
        Me.lblBatchUniquePiece.Text = "0"
        Me.lblBatchUniquePiece.Visible = False
        '
        'lblBatchUniquePacket
        '
        Me.lblBatchUniquePacket.AutoSize = True
        Me.lblBatchUniquePacket.DisableRightButtonSwap = False
        Me.lblBatchUniquePacket.Location = New System.Drawing.Point(22, 349)
        Me.lblBatchUniquePacket.Name = "lblBatchUniquePacket"
        Me.lblBatchUniquePacket.SecondaryText = Nothing
        Me.lblBatchUniquePacket.Size = New System.Drawing.Size(19, 23)
        Me.lblBatchUniquePacket.TabIndex = 106
        Me.lblBatchUniquePacket.Text = "0"
        Me.lblBatchUniquePacket.Visible = False
        '
        'lblBatchUniqueBox
        '
        Me.lblBatchUniqueBox.AutoSize = True
        Me.lblBatchUniqueBox.DisableRightButtonSwap = False
        Me.lblBatchUniqueBox.Location = New System.Drawing.Point(41, 350)
        Me.lblBatchUniqueBox.Name = "lblBatchUniqueBox"
        Me.lblBatchUniqueBox.SecondaryText = Nothing
        Me.lblBatchUniqueBox.Size = New System.Drawing.Size(19, 23)
        Me.lblBatchUniqueBox.TabIndex = 107
        Me.lblBatchUniqueBox.Text = "0"
        Me.lblBatchUniqueBox.Visible = False
        '
        'chkDeactive
        '
        Me.chkDeactive.AutoSize = True
        Me.chkDeactive.Checked = True
        Me.chkDeactive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeactive.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeactive.Location = New System.Drawing.Point(147, 358)
        Me.chkDeactive.Name = "chkDeactive"
        Me.chkDeactive.Size = New System.Drawing.Size(88, 32)
        Me.chkDeactive.TabIndex = 108
        Me.chkDeactive.TabStop = False
        Me.chkDeactive.Text = "Active"
        Me.chkDeactive.UseVisualStyleBackColor = True
        '
        'dgvCostRates
        '
        Me.dgvCostRates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCostRates.Location = New System.Drawing.Point(743, 116)
        Me.dgvCostRates.Name = "dgvCostRates"
        Me.dgvCostRates.Size = New System.Drawing.Size(201, 394)
        Me.dgvCostRates.TabIndex = 109
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Location = New System.Drawing.Point(744, 91)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(230, 23)
        Me.LabelDCS2.TabIndex = 110
        Me.LabelDCS2.Text = "Cost Rates On Diff Purchases"
        '
        'frmItemBatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 514)
        Me.Controls.Add(Me.LabelDCS2)
        Me.Controls.Add(Me.dgvCostRates)
        Me.Controls.Add(Me.chkDeactive)
        Me.Controls.Add(Me.lblBatchUniqueBox)
        Me.Controls.Add(Me.lblBatchUniquePacket)
        Me.Controls.Add(Me.lblBatchUniquePiece)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.btnBatch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmItemBatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Batch Creation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPieceRates.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.panelbatch.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbpPiece.ResumeLayout(False)
        Me.tbpPacket.ResumeLayout(False)
        Me.pnlPacketRates.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.pnlPacketBatch.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.tbpBox.ResumeLayout(False)
        Me.pnlRateBox.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.pnlBoxBatch.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCostRates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
