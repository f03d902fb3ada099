Partial Class frmRepacking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.txtSerialNoScrap.SuppressNavigation = False
        Me.txtSerialNoScrap.TabIndex = cGrossValueAfterRateDiscount
        Me.txtSerialNoScrap.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        Me.txtTaxPerScrap.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.GeneralText
        Me.txtTaxPerScrap.DecimalPlaces = 0
        Me.txtTaxPerScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxPerScrap.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxPerScrap.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxPerScrap.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTaxPerScrap.ForeColor = System.Drawing.Color.Silver
        Me.txtTaxPerScrap.InlineText = "Tax Per"
        Me.txtTaxPerScrap.IsNegativeAllowed = False
        Me.txtTaxPerScrap.Location = New System.Drawing.Point(669, 23)
        Me.txtTaxPerScrap.MaxLines = 0.0R
        Me.txtTaxPerScrap.MaxValue = 0.0R
        Me.txtTaxPerScrap.MinValue = 0.0R
        Me.txtTaxPerScrap.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxPerScrap.Name = "txtTaxPerScrap"
        Me.txtTaxPerScrap.ShowSearchButton = False
        Me.txtTaxPerScrap.Size = New System.Drawing.Size(80, cPrate)
        Me.txtTaxPerScrap.SuppressNavigation = False
        Me.txtTaxPerScrap.TabIndex = cCrate
        Me.txtTaxPerScrap.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(975, 364)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'tlpAmount
        '
        Me.tlpAmount.ColumnCount = 2
        Me.tlpAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.34161!))
        Me.tlpAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.65839!))
        Me.tlpAmount.Controls.Add(Me.dgvCalculation, 0, 0)
        Me.tlpAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAmount.Location = New System.Drawing.Point(991, 124)
        Me.tlpAmount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpAmount.Name = "tlpAmount"
        Me.tlpAmount.RowCount = 9
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.47368!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.894737!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAmount.Size = New System.Drawing.Size(cGrossValueAfterRateDiscount, 394)
        Me.tlpAmount.TabIndex = 70
        '
        'dgvCalculation
        '
        Me.dgvCalculation.AllowUserToAddRows = False
        Me.dgvCalculation.AllowUserToDeleteRows = False
        Me.dgvCalculation.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvCalculation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCalculation.ColumnHeadersVisible = False
        Me.dgvCalculation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.value})
        Me.tlpAmount.SetColumnSpan(Me.dgvCalculation, 2)
        Me.dgvCalculation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCalculation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCalculation.EnableHeadersVisualStyles = False
        Me.dgvCalculation.Location = New System.Drawing.Point(3, 4)
        Me.dgvCalculation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvCalculation.MultiSelect = False
        Me.dgvCalculation.Name = "dgvCalculation"
        Me.dgvCalculation.ReadOnly = True
        Me.dgvCalculation.RowHeadersVisible = False
        Me.tlpAmount.SetRowSpan(Me.dgvCalculation, 8)
        Me.dgvCalculation.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvCalculation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCalculation.Size = New System.Drawing.Size(27, 345)
        Me.dgvCalculation.TabIndex = 77
        Me.dgvCalculation.TabStop = False
        '
        'Description
        '
        Me.Description.HeaderText = "Column1"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'value
        '
        Me.value.HeaderText = "Column1"
        Me.value.Name = "value"
        Me.value.ReadOnly = True
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 9
        Me.tlpmaintable.SetColumnSpan(Me.TableLayoutPanelDCS5, 3)
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 255.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.txtVchNo, 1, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cmbStaff, 5, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.Label13, 5, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.txtRefNo, 2, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS5, 2, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.tlpPhysicalStock, 0, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.txtvchnoPrefix, 0, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.dtpVchTime, 4, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.Label11, 4, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.dtpVchDate, 3, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.Label10, 3, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblCostcentre, 6, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cmbCostCentre, 6, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblTaxmode, 7, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.cmbTaxMode, 7, 1)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 3
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(982, 112)
        Me.TableLayoutPanelDCS5.TabIndex = 3
        '
        'txtVchNo
        '
        Me.txtVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.NumericDataType
        Me.txtVchNo.DecimalPlaces = 0
        Me.txtVchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtVchNo.InlineText = Nothing
        Me.txtVchNo.IsNegativeAllowed = False
        Me.txtVchNo.Location = New System.Drawing.Point(93, 24)
        Me.txtVchNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVchNo.MaxLength = 20
        Me.txtVchNo.MaxLines = 0.0R
        Me.txtVchNo.MaxValue = 0.0R
        Me.txtVchNo.MinValue = 0.0R
        Me.txtVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVchNo.Name = "txtVchNo"
        Me.txtVchNo.ShowSearchButton = False
        Me.txtVchNo.Size = New System.Drawing.Size(84, cPrate)
        Me.txtVchNo.SuppressNavigation = False
        Me.txtVchNo.TabIndex = 15
        Me.txtVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'cmbStaff
        '
        Me.cmbStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaff.FocusBackColor = System.Drawing.Color.White
        Me.cmbStaff.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(453, 24)
        Me.cmbStaff.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(84, 29)
        Me.cmbStaff.StrictItemSelect = False
        Me.cmbStaff.SuppressNavigation = False
        Me.cmbStaff.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.DisableRightButtonSwap = False
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Location = New System.Drawing.Point(453, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.SecondaryText = Nothing
        Me.Label13.Size = New System.Drawing.Size(84, 20)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Staff"
        '
        'txtRefNo
        '
        Me.txtRefNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.GeneralText
        Me.txtRefNo.DecimalPlaces = 0
        Me.txtRefNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRefNo.FocusBackColor = System.Drawing.Color.White
        Me.txtRefNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtRefNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRefNo.ForeColor = System.Drawing.Color.Silver
        Me.txtRefNo.InlineText = Nothing
        Me.txtRefNo.IsNegativeAllowed = False
        Me.txtRefNo.Location = New System.Drawing.Point(183, 24)
        Me.txtRefNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRefNo.MaxLength = 50
        Me.txtRefNo.MaxLines = 0.0R
        Me.txtRefNo.MaxValue = 0.0R
        Me.txtRefNo.MinValue = 0.0R
        Me.txtRefNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.ShowSearchButton = False
        Me.txtRefNo.Size = New System.Drawing.Size(84, cPrate)
        Me.txtRefNo.SuppressNavigation = False
        Me.txtRefNo.TabIndex = 18
        Me.txtRefNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(183, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(84, 20)
        Me.LabelDCS5.TabIndex = cCrate
        Me.LabelDCS5.Text = "Reference No"
        '
        'tlpPhysicalStock
        '
        Me.tlpPhysicalStock.ColumnCount = 6
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.tlpPhysicalStock, 8)
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPhysicalStock.Controls.Add(Me.cmbRack, 2, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.LabelDCS4, 1, 0)
        Me.tlpPhysicalStock.Controls.Add(Me.btngrid, 5, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.cmbFillType, 1, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.cmbCategory, 0, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.lblCategory, 0, 0)
        Me.tlpPhysicalStock.Controls.Add(Me.btnExportToExcel, 4, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.btnFillItems, 3, 1)
        Me.tlpPhysicalStock.Controls.Add(Me.LabelDCS13, 2, 0)
        Me.tlpPhysicalStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPhysicalStock.Location = New System.Drawing.Point(3, 53)
        Me.tlpPhysicalStock.Name = "tlpPhysicalStock"
        Me.tlpPhysicalStock.RowCount = 2
        Me.tlpPhysicalStock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.18182!))
        Me.tlpPhysicalStock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.81818!))
        Me.tlpPhysicalStock.Size = New System.Drawing.Size(714, 56)
        Me.tlpPhysicalStock.TabIndex = 98
        '
        'cmbRack
        '
        Me.cmbRack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRack.FocusBackColor = System.Drawing.Color.White
        Me.cmbRack.FocusForeColor = System.Drawing.Color.Black
        Me.cmbRack.FormattingEnabled = True
        Me.cmbRack.Items.AddRange(New Object() {"All Items", "Positive Stock", "Positive and Zero Stock", "Negative Stock", "Negative and Zero Stock", "Zero Stock Only"})
        Me.cmbRack.Location = New System.Drawing.Point(239, 25)
        Me.cmbRack.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbRack.Name = "cmbRack"
        Me.cmbRack.Size = New System.Drawing.Size(112, 29)
        Me.cmbRack.StrictItemSelect = False
        Me.cmbRack.SuppressNavigation = False
        Me.cmbRack.TabIndex = 105
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(121, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(112, 21)
        Me.LabelDCS4.TabIndex = 102
        Me.LabelDCS4.Text = "Fill Type:"
        '
        'btngrid
        '
        Me.btngrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btngrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btngrid.Image = My.Resources.Resources.expand2020
        Me.btngrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngrid.Location = New System.Drawing.Point(593, 24)
        Me.btngrid.Name = "btngrid"
        Me.btngrid.Size = New System.Drawing.Size(118, 29)
        Me.btngrid.TabIndex = 95
        Me.btngrid.TabStop = False
        Me.btngrid.Text = "Expand"
        Me.btngrid.UseVisualStyleBackColor = True
        '
        'cmbFillType
        '
        Me.cmbFillType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbFillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFillType.FocusBackColor = System.Drawing.Color.White
        Me.cmbFillType.FocusForeColor = System.Drawing.Color.Black
        Me.cmbFillType.FormattingEnabled = True
        Me.cmbFillType.Items.AddRange(New Object() {"All Items", "Positive Stock", "Positive and Zero Stock", "Negative Stock", "Negative and Zero Stock", "Zero Stock Only", "Convert Positive To Zero", "Convert Negative To Zero", "Convert All Items To Zero"})
        Me.cmbFillType.Location = New System.Drawing.Point(121, 25)
        Me.cmbFillType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbFillType.Name = "cmbFillType"
        Me.cmbFillType.Size = New System.Drawing.Size(112, 29)
        Me.cmbFillType.StrictItemSelect = False
        Me.cmbFillType.SuppressNavigation = False
        Me.cmbFillType.TabIndex = 101
        '
        'cmbCategory
        '
        Me.cmbCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.FocusBackColor = System.Drawing.Color.White
        Me.cmbCategory.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(3, 25)
        Me.cmbCategory.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(112, 29)
        Me.cmbCategory.StrictItemSelect = False
        Me.cmbCategory.SuppressNavigation = False
        Me.cmbCategory.TabIndex = 99
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.DisableRightButtonSwap = False
        Me.lblCategory.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCategory.Location = New System.Drawing.Point(3, 0)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.SecondaryText = Nothing
        Me.lblCategory.Size = New System.Drawing.Size(112, 21)
        Me.lblCategory.TabIndex = 98
        Me.lblCategory.Text = "Category:"
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExportToExcel.Location = New System.Drawing.Point(475, 24)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(112, 29)
        Me.btnExportToExcel.TabIndex = 0
        Me.btnExportToExcel.Text = "Export To Excel"
        Me.btnExportToExcel.UseVisualStyleBackColor = True
        '
        'btnFillItems
        '
        Me.btnFillItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFillItems.Location = New System.Drawing.Point(357, 24)
        Me.btnFillItems.Name = "btnFillItems"
        Me.btnFillItems.Size = New System.Drawing.Size(112, 29)
        Me.btnFillItems.TabIndex = 100
        Me.btnFillItems.Text = "Fill"
        Me.btnFillItems.UseVisualStyleBackColor = True
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(239, 0)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(112, 21)
        Me.LabelDCS13.TabIndex = 104
        Me.LabelDCS13.Text = "Rack"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.DisableRightButtonSwap = False
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.SecondaryText = Nothing
        Me.Label9.Size = New System.Drawing.Size(84, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Invoice Number"
        '
        'txtvchnoPrefix
        '
        Me.txtvchnoPrefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.GeneralText
        Me.txtvchnoPrefix.DecimalPlaces = 0
        Me.txtvchnoPrefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtvchnoPrefix.FocusBackColor = System.Drawing.Color.White
        Me.txtvchnoPrefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtvchnoPrefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtvchnoPrefix.ForeColor = System.Drawing.Color.Silver
        Me.txtvchnoPrefix.InlineText = Nothing
        Me.txtvchnoPrefix.IsNegativeAllowed = False
        Me.txtvchnoPrefix.Location = New System.Drawing.Point(3, 24)
        Me.txtvchnoPrefix.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtvchnoPrefix.MaxLength = 20
        Me.txtvchnoPrefix.MaxLines = 0.0R
        Me.txtvchnoPrefix.MaxValue = 0.0R
        Me.txtvchnoPrefix.MinValue = 0.0R
        Me.txtvchnoPrefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvchnoPrefix.Name = "txtvchnoPrefix"
        Me.txtvchnoPrefix.ShowSearchButton = False
        Me.txtvchnoPrefix.Size = New System.Drawing.Size(84, cPrate)
        Me.txtvchnoPrefix.SuppressNavigation = False
        Me.txtvchnoPrefix.TabIndex = 14
        Me.txtvchnoPrefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'dtpVchTime
        '
        Me.dtpVchTime.CustomFormat = "hh:mm:ss tt"
        Me.dtpVchTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchTime.Location = New System.Drawing.Point(363, 24)
        Me.dtpVchTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpVchTime.Name = "dtpVchTime"
        Me.dtpVchTime.ShowUpDown = True
        Me.dtpVchTime.Size = New System.Drawing.Size(84, 29)
        Me.dtpVchTime.TabIndex = 19
        Me.dtpVchTime.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchTime.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.DisableRightButtonSwap = False
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label11.Location = New System.Drawing.Point(363, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.SecondaryText = Nothing
        Me.Label11.Size = New System.Drawing.Size(84, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Time"
        '
        'dtpVchDate
        '
        Me.dtpVchDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpVchDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpVchDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpVchDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpVchDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVchDate.Location = New System.Drawing.Point(273, 24)
        Me.dtpVchDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpVchDate.Name = "dtpVchDate"
        Me.dtpVchDate.Size = New System.Drawing.Size(84, 29)
        Me.dtpVchDate.TabIndex = 16
        Me.dtpVchDate.Value = New Date(2017, 2, 2, 0, 0, 0, 0)
        Me.dtpVchDate.ValueFormatted = New Date(2017, 2, 2, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.DisableRightButtonSwap = False
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label10.Location = New System.Drawing.Point(273, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.SecondaryText = Nothing
        Me.Label10.Size = New System.Drawing.Size(84, 20)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Date"
        '
        'lblCostcentre
        '
        Me.lblCostcentre.AutoSize = True
        Me.lblCostcentre.DisableRightButtonSwap = False
        Me.lblCostcentre.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostcentre.Location = New System.Drawing.Point(543, 0)
        Me.lblCostcentre.Name = "lblCostcentre"
        Me.lblCostcentre.SecondaryText = Nothing
        Me.lblCostcentre.Size = New System.Drawing.Size(84, 20)
        Me.lblCostcentre.TabIndex = 17
        Me.lblCostcentre.Text = "Cost Centre"
        '
        'cmbCostCentre
        '
        Me.cmbCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCostCentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.cmbCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCostCentre.FormattingEnabled = True
        Me.cmbCostCentre.Location = New System.Drawing.Point(543, 24)
        Me.cmbCostCentre.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbCostCentre.Name = "cmbCostCentre"
        Me.cmbCostCentre.Size = New System.Drawing.Size(84, 29)
        Me.cmbCostCentre.StrictItemSelect = False
        Me.cmbCostCentre.SuppressNavigation = False
        Me.cmbCostCentre.TabIndex = 18
        '
        'lblTaxmode
        '
        Me.lblTaxmode.AutoSize = True
        Me.lblTaxmode.DisableRightButtonSwap = False
        Me.lblTaxmode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxmode.Location = New System.Drawing.Point(633, 0)
        Me.lblTaxmode.Name = "lblTaxmode"
        Me.lblTaxmode.SecondaryText = Nothing
        Me.lblTaxmode.Size = New System.Drawing.Size(84, 20)
        Me.lblTaxmode.TabIndex = 97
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
        Me.cmbTaxMode.Location = New System.Drawing.Point(633, 24)
        Me.cmbTaxMode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTaxMode.Name = "cmbTaxMode"
        Me.cmbTaxMode.Size = New System.Drawing.Size(84, 29)
        Me.cmbTaxMode.StrictItemSelect = False
        Me.cmbTaxMode.SuppressNavigation = False
        Me.cmbTaxMode.TabIndex = 96
        '
        'tlpNarration
        '
        Me.tlpNarration.ColumnCount = 4
        Me.tlpmaintable.SetColumnSpan(Me.tlpNarration, 3)
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 219.0!))
        Me.tlpNarration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 168.0!))
        Me.tlpNarration.Controls.Add(Me.btnSave, 3, 0)
        Me.tlpNarration.Controls.Add(Me.txtNarration, 1, 0)
        Me.tlpNarration.Controls.Add(Me.lblNarration, 0, 0)
        Me.tlpNarration.Controls.Add(Me.lblBalance, 2, 0)
        Me.tlpNarration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpNarration.Location = New System.Drawing.Point(0, 522)
        Me.tlpNarration.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpNarration.Name = "tlpNarration"
        Me.tlpNarration.RowCount = 1
        Me.tlpmaintable.SetRowSpan(Me.tlpNarration, 4)
        Me.tlpNarration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpNarration.Size = New System.Drawing.Size(988, 42)
        Me.tlpNarration.TabIndex = 75
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(823, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(155, cNonTaxable)
        Me.btnSave.TabIndex = cCCessPer
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtNarration
        '
        Me.txtNarration.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNarration.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.GeneralText
        Me.txtNarration.DecimalPlaces = 0
        Me.txtNarration.FocusBackColor = System.Drawing.Color.White
        Me.txtNarration.FocusForeColor = System.Drawing.Color.Black
        Me.txtNarration.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNarration.ForeColor = System.Drawing.Color.Silver
        Me.txtNarration.InlineText = "User Narration"
        Me.txtNarration.IsNegativeAllowed = False
        Me.txtNarration.Location = New System.Drawing.Point(103, 6)
        Me.txtNarration.MaxLength = 500
        Me.txtNarration.MaxLines = 0.0R
        Me.txtNarration.MaxValue = 0.0R
        Me.txtNarration.MinValue = 0.0R
        Me.txtNarration.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNarration.Name = "txtNarration"
        Me.txtNarration.ShowSearchButton = False
        Me.txtNarration.Size = New System.Drawing.Size(495, cPrate)
        Me.txtNarration.SuppressNavigation = False
        Me.txtNarration.TabIndex = cCratewithtax
        Me.txtNarration.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'lblNarration
        '
        Me.lblNarration.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNarration.AutoSize = True
        Me.lblNarration.DisableRightButtonSwap = False
        Me.lblNarration.Location = New System.Drawing.Point(3, 9)
        Me.lblNarration.Name = "lblNarration"
        Me.lblNarration.SecondaryText = Nothing
        Me.lblNarration.Size = New System.Drawing.Size(94, 23)
        Me.lblNarration.TabIndex = 1
        Me.lblNarration.Text = "Narration:"
        '
        'lblBalance
        '
        Me.lblBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(604, 3)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(213, cCCessPer)
        Me.lblBalance.TabIndex = cGrossValueAfterRateDiscount
        Me.lblBalance.Text = "00.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.tlpitem.Controls.Add(Me.cboSearchType, 0, 1)
        Me.tlpitem.Controls.Add(Me.BTNrEFRESHsUBWINDOW, 2, 0)
        Me.tlpitem.Controls.Add(Me.btnPrintbarCode, 7, 0)
        Me.tlpitem.Controls.Add(Me.lblVirtuaSearch, 0, 0)
        Me.tlpitem.Controls.Add(Me.tlpQOH, 1, 1)
        Me.tlpitem.Controls.Add(Me.lblSelected, 1, 0)
        Me.tlpitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpitem.Location = New System.Drawing.Point(0, 0)
        Me.tlpitem.Name = "tlpitem"
        Me.tlpitem.RowCount = 3
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpitem.Size = New System.Drawing.Size(1033, 324)
        Me.tlpitem.TabIndex = 2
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
        Me.Label3.Location = New System.Drawing.Point(3, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(1027, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Tag = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Me.Label3.Text = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.dgvSubMenu.Location = New System.Drawing.Point(3, 59)
        Me.dgvSubMenu.Name = "dgvSubMenu"
        Me.dgvSubMenu.Size = New System.Drawing.Size(1027, 242)
        Me.dgvSubMenu.TabIndex = 0
        '
        'btnBatchCreate
        '
        Me.btnBatchCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCreate.Image = My.Resources.Resources.new_30_x30
        Me.btnBatchCreate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBatchCreate.Location = New System.Drawing.Point(896, 4)
        Me.btnBatchCreate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBatchCreate.Name = "btnBatchCreate"
        Me.tlpitem.SetRowSpan(Me.btnBatchCreate, 2)
        Me.btnBatchCreate.Size = New System.Drawing.Size(64, 48)
        Me.btnBatchCreate.TabIndex = 7
        Me.btnBatchCreate.Text = "Batch"
        Me.btnBatchCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatchCreate.UseVisualStyleBackColor = True
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemEdit.Image = My.Resources.Resources.edit_30_x30
        Me.btnItemEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnItemEdit.Location = New System.Drawing.Point(756, 3)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.tlpitem.SetRowSpan(Me.btnItemEdit, 2)
        Me.btnItemEdit.Size = New System.Drawing.Size(64, 50)
        Me.btnItemEdit.TabIndex = 4
        Me.btnItemEdit.Text = "Edit"
        Me.btnItemEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnItemEdit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new_30_x30
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(686, 3)
        Me.btnNew.Name = "btnNew"
        Me.tlpitem.SetRowSpan(Me.btnNew, 2)
        Me.btnNew.Size = New System.Drawing.Size(64, 50)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Image = My.Resources.Resources.analysis_SML
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnView.Location = New System.Drawing.Point(826, 3)
        Me.btnView.Name = "btnView"
        Me.tlpitem.SetRowSpan(Me.btnView, 2)
        Me.btnView.Size = New System.Drawing.Size(64, 50)
        Me.btnView.TabIndex = 9
        Me.btnView.Text = "Analysis"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnView.UseVisualStyleBackColor = True
        '
        'cboSearchType
        '
        Me.cboSearchType.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(3, cCrate)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(179, 29)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 10
        '
        'BTNrEFRESHsUBWINDOW
        '
        Me.BTNrEFRESHsUBWINDOW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BTNrEFRESHsUBWINDOW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTNrEFRESHsUBWINDOW.Image = My.Resources.Resources.refreshsmall
        Me.BTNrEFRESHsUBWINDOW.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTNrEFRESHsUBWINDOW.Location = New System.Drawing.Point(616, 3)
        Me.BTNrEFRESHsUBWINDOW.Name = "BTNrEFRESHsUBWINDOW"
        Me.tlpitem.SetRowSpan(Me.BTNrEFRESHsUBWINDOW, 2)
        Me.BTNrEFRESHsUBWINDOW.Size = New System.Drawing.Size(64, 50)
        Me.BTNrEFRESHsUBWINDOW.TabIndex = 12
        Me.BTNrEFRESHsUBWINDOW.Text = "Refresh"
        Me.BTNrEFRESHsUBWINDOW.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTNrEFRESHsUBWINDOW.UseVisualStyleBackColor = True
        '
        'btnPrintbarCode
        '
        Me.btnPrintbarCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrintbarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintbarCode.Image = My.Resources.Resources.print_30_x30
        Me.btnPrintbarCode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrintbarCode.Location = New System.Drawing.Point(966, 4)
        Me.btnPrintbarCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrintbarCode.Name = "btnPrintbarCode"
        Me.tlpitem.SetRowSpan(Me.btnPrintbarCode, 2)
        Me.btnPrintbarCode.Size = New System.Drawing.Size(64, 48)
        Me.btnPrintbarCode.TabIndex = 13
        Me.btnPrintbarCode.Text = "Print"
        Me.btnPrintbarCode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrintbarCode.UseVisualStyleBackColor = True
        '
        'lblVirtuaSearch
        '
        Me.lblVirtuaSearch.AutoSize = True
        Me.lblVirtuaSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVirtuaSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVirtuaSearch.ForeColor = System.Drawing.Color.Pink
        Me.lblVirtuaSearch.Location = New System.Drawing.Point(3, 0)
        Me.lblVirtuaSearch.Name = "lblVirtuaSearch"
        Me.lblVirtuaSearch.Size = New System.Drawing.Size(179, 28)
        Me.lblVirtuaSearch.TabIndex = 14
        Me.lblVirtuaSearch.Text = "Virtua Search 2.0"
        '
        'tlpQOH
        '
        Me.tlpQOH.ColumnCount = 4
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.tlpQOH.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQOH.Controls.Add(Me.LabelDCS27, 1, 0)
    End Sub

End Class
