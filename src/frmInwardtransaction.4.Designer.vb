Partial Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInwardtransaction))
        Label3.Tag = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Label3.Text = "New(F3) Edit(F4), Toggle  Search (Insert Key), Close [Escape Key]"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        btnBatchCreate.Dock = DockStyle.Fill
        btnBatchCreate.FlatAppearance.BorderSize = 0
        btnBatchCreate.FlatStyle = FlatStyle.Flat
        btnBatchCreate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnBatchCreate.Location = New System.Drawing.Point(747, 4)
        btnBatchCreate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        btnBatchCreate.Name = "btnBatchCreate"
        tlpitem.SetRowSpan(btnBatchCreate, 2)
        btnBatchCreate.Size = New System.Drawing.Size(64, cCoolie)
        btnBatchCreate.TabIndex = 7
        btnBatchCreate.Text = "Batch"
        btnBatchCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnBatchCreate.UseVisualStyleBackColor = True
        btnItemEdit.Dock = DockStyle.Fill
        btnItemEdit.FlatAppearance.BorderSize = 0
        btnItemEdit.FlatStyle = FlatStyle.Flat
        btnItemEdit.Image = CType(resources.GetObject("btnItemEdit.Image"), System.Drawing.Image)
        btnItemEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnItemEdit.Location = New System.Drawing.Point(607, 3)
        btnItemEdit.Name = "btnItemEdit"
        tlpitem.SetRowSpan(btnItemEdit, 2)
        btnItemEdit.Size = New System.Drawing.Size(64, cStrOfferDetails)
        btnItemEdit.TabIndex = 4
        btnItemEdit.Text = "Edit"
        btnItemEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnItemEdit.UseVisualStyleBackColor = True
        btnNew.Dock = DockStyle.Fill
        btnNew.FlatAppearance.BorderSize = 0
        btnNew.FlatStyle = FlatStyle.Flat
        btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnNew.Location = New System.Drawing.Point(537, 3)
        btnNew.Name = "btnNew"
        tlpitem.SetRowSpan(btnNew, 2)
        btnNew.Size = New System.Drawing.Size(64, cStrOfferDetails)
        btnNew.TabIndex = 3
        btnNew.Text = "New"
        btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnNew.UseVisualStyleBackColor = True
        btnView.Dock = DockStyle.Fill
        btnView.FlatAppearance.BorderSize = 0
        btnView.FlatStyle = FlatStyle.Flat
        btnView.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnView.Location = New System.Drawing.Point(677, 3)
        btnView.Name = "btnView"
        tlpitem.SetRowSpan(btnView, 2)
        btnView.Size = New System.Drawing.Size(64, cStrOfferDetails)
        btnView.TabIndex = 9
        btnView.Text = "Analysis"
        btnView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnView.UseVisualStyleBackColor = True
        cboSearchType.Dock = DockStyle.Top
        cboSearchType.DropDownStyle = ComboBoxStyle.DropDownList
        cboSearchType.FocusBackColor = Color.White
        cboSearchType.FocusForeColor = Color.Black
        cboSearchType.FormattingEnabled = True
        cboSearchType.Location = New System.Drawing.Point(3, ctax)
        cboSearchType.Name = "cboSearchType"
        cboSearchType.Size = New System.Drawing.Size(179, ctaxable)
        cboSearchType.StrictItemSelect = False
        cboSearchType.SuppressNavigation = False
        cboSearchType.TabIndex = 10
        BTNrEFRESHsUBWINDOW.Dock = DockStyle.Fill
        BTNrEFRESHsUBWINDOW.FlatAppearance.BorderSize = 0
        BTNrEFRESHsUBWINDOW.FlatStyle = FlatStyle.Flat
        BTNrEFRESHsUBWINDOW.Image = CType(resources.GetObject("BTNrEFRESHsUBWINDOW.Image"), System.Drawing.Image)
        BTNrEFRESHsUBWINDOW.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BTNrEFRESHsUBWINDOW.Location = New System.Drawing.Point(467, 3)
        BTNrEFRESHsUBWINDOW.Name = "BTNrEFRESHsUBWINDOW"
        tlpitem.SetRowSpan(BTNrEFRESHsUBWINDOW, 2)
        BTNrEFRESHsUBWINDOW.Size = New System.Drawing.Size(64, cStrOfferDetails)
        BTNrEFRESHsUBWINDOW.TabIndex = 12
        BTNrEFRESHsUBWINDOW.Text = "Refresh"
        BTNrEFRESHsUBWINDOW.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BTNrEFRESHsUBWINDOW.UseVisualStyleBackColor = True
        btnPrintbarCode.Dock = DockStyle.Fill
        btnPrintbarCode.FlatAppearance.BorderSize = 0
        btnPrintbarCode.FlatStyle = FlatStyle.Flat
        btnPrintbarCode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnPrintbarCode.Location = New System.Drawing.Point(817, 4)
        btnPrintbarCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        btnPrintbarCode.Name = "btnPrintbarCode"
        tlpitem.SetRowSpan(btnPrintbarCode, 2)
        btnPrintbarCode.Size = New System.Drawing.Size(64, cCoolie)
        btnPrintbarCode.TabIndex = 13
        btnPrintbarCode.Text = "Print"
        btnPrintbarCode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnPrintbarCode.UseVisualStyleBackColor = True
        lblVirtuaSearch.AutoSize = True
        lblVirtuaSearch.Dock = DockStyle.Fill
        lblVirtuaSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblVirtuaSearch.ForeColor = Color.Pink
        lblVirtuaSearch.Location = New System.Drawing.Point(3, 3)
        lblVirtuaSearch.Margin = New Padding(3)
        lblVirtuaSearch.Name = "lblVirtuaSearch"
        lblVirtuaSearch.Size = New System.Drawing.Size(179, cSRate3Per)
        lblVirtuaSearch.TabIndex = 14
        lblVirtuaSearch.Text = "Virtua Search 2.0"
        dgvSubMenu.AllowUserToAddRows = False
        dgvSubMenu.AllowUserToDeleteRows = False
        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dgvSubMenu.BackgroundColor = Color.Cornsilk
        dgvSubMenu.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        tlpitem.SetColumnSpan(dgvSubMenu, 8)
        dgvSubMenu.Dock = DockStyle.Fill
        dgvSubMenu.EditMode = DataGridViewEditMode.EditProgrammatically
        dgvSubMenu.Location = New System.Drawing.Point(3, 59)
        dgvSubMenu.Name = "dgvSubMenu"
        dgvSubMenu.RowHeadersWidth = cBatchMode
        dgvSubMenu.Size = New System.Drawing.Size(878, 242)
        dgvSubMenu.TabIndex = 0
        tlpQOH.ColumnCount = 4
        tlpQOH.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        tlpQOH.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        tlpQOH.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        tlpQOH.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        tlpQOH.Controls.Add(LabelDCS39, 1, 0)
        tlpQOH.Controls.Add(lblQty, 2, 0)
        tlpQOH.Dock = DockStyle.Fill
        tlpQOH.Location = New System.Drawing.Point(188, ctax)
        tlpQOH.Name = "tlpQOH"
        tlpQOH.RowCount = 1
        tlpQOH.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        tlpQOH.Size = New System.Drawing.Size(273, cSRate3Per)
        tlpQOH.TabIndex = 16
        LabelDCS39.AutoSize = True
        LabelDCS39.DisableRightButtonSwap = False
        LabelDCS39.Location = New System.Drawing.Point(cNonTaxable, 0)
        LabelDCS39.Name = "LabelDCS39"
        LabelDCS39.SecondaryText = Nothing
        LabelDCS39.Size = New System.Drawing.Size(65, cSRate3Per)
        LabelDCS39.TabIndex = 0
        LabelDCS39.Text = "Qty On Hand"
        LabelDCS39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lblQty.AutoSize = True
        lblQty.BackColor = Color.Gray
        lblQty.DisableRightButtonSwap = False
        lblQty.Dock = DockStyle.Fill
        lblQty.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblQty.ForeColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        lblQty.Location = New System.Drawing.Point(147, 0)
        lblQty.Name = "lblQty"
        lblQty.SecondaryText = Nothing
        lblQty.Size = New System.Drawing.Size(83, cSRate3Per)
        lblQty.TabIndex = 1
        lblQty.Text = "00.000"
        lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lblSelected.AutoSize = True
        lblSelected.BackColor = Color.DimGray
        lblSelected.DisableRightButtonSwap = False
        lblSelected.Dock = DockStyle.Fill
        lblSelected.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSelected.ForeColor = Color.Snow
        lblSelected.Location = New System.Drawing.Point(188, 0)
        lblSelected.Name = "lblSelected"
        lblSelected.SecondaryText = Nothing
        lblSelected.Size = New System.Drawing.Size(273, cMRP)
        lblSelected.TabIndex = 1
        lblSelected.Text = "[]"
        lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        panelPrintSettings.Controls.Add(Me.tlpPrint)
        panelPrintSettings.Location = New System.Drawing.Point(198, -26)
        panelPrintSettings.Name = "panelPrintSettings"
        panelPrintSettings.Size = New System.Drawing.Size(298, 196)
        panelPrintSettings.TabIndex = 4
        tlpPrint.ColumnCount = 2
        tlpPrint.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.33773!))
        tlpPrint.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.66227!))
        tlpPrint.Controls.Add(LabelDCS6, 0, 1)
        tlpPrint.Controls.Add(cmbPrintScheme1, 0, 2)
        tlpPrint.Controls.Add(LabelDCS7, 0, 3)
        tlpPrint.Controls.Add(cmbPrintScheme2, 0, 4)
        tlpPrint.Controls.Add(btnTestPrint1, 1, 2)
        tlpPrint.Controls.Add(btnTestPrint2, 1, 4)
        tlpPrint.Controls.Add(lblPrintSettings, 0, 0)
        tlpPrint.Controls.Add(btnCloseprintSettings, 1, 5)
        tlpPrint.Dock = DockStyle.Fill
        tlpPrint.Location = New System.Drawing.Point(0, 0)
        tlpPrint.Name = "tlpPrint"
        tlpPrint.RowCount = 6
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 13.83929!))
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 19.19643!))
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 14.73214!))
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 18.30357!))
        tlpPrint.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        tlpPrint.Size = New System.Drawing.Size(298, 196)
        tlpPrint.TabIndex = 0
        LabelDCS6.AutoSize = True
        LabelDCS6.DisableRightButtonSwap = False
        LabelDCS6.Dock = DockStyle.Bottom
        LabelDCS6.Location = New System.Drawing.Point(3, cCCessPer)
        LabelDCS6.Name = "LabelDCS6"
        LabelDCS6.SecondaryText = Nothing
        LabelDCS6.Size = New System.Drawing.Size(197, cSRate3)
        LabelDCS6.TabIndex = 0
        LabelDCS6.Text = "Print Scheme 1"
        cmbPrintScheme1.Dock = DockStyle.Fill
        cmbPrintScheme1.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPrintScheme1.FocusBackColor = Color.White
        cmbPrintScheme1.FocusForeColor = Color.Black
        cmbPrintScheme1.FormattingEnabled = True
        cmbPrintScheme1.Location = New System.Drawing.Point(3, 62)
        cmbPrintScheme1.Name = "cmbPrintScheme1"
        cmbPrintScheme1.Size = New System.Drawing.Size(197, ctaxable)
        cmbPrintScheme1.StrictItemSelect = False
        cmbPrintScheme1.SuppressNavigation = False
        cmbPrintScheme1.TabIndex = 1
        LabelDCS7.AutoSize = True
        LabelDCS7.DisableRightButtonSwap = False
        LabelDCS7.Dock = DockStyle.Bottom
        LabelDCS7.Location = New System.Drawing.Point(3, 102)
        LabelDCS7.Name = "LabelDCS7"
        LabelDCS7.SecondaryText = Nothing
        LabelDCS7.Size = New System.Drawing.Size(197, cSRate3)
        LabelDCS7.TabIndex = 2
        LabelDCS7.Text = "Print Scheme 2"
        cmbPrintScheme2.Dock = DockStyle.Fill
        cmbPrintScheme2.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPrintScheme2.FocusBackColor = Color.White
        cmbPrintScheme2.FocusForeColor = Color.Black
        cmbPrintScheme2.FormattingEnabled = True
        cmbPrintScheme2.Location = New System.Drawing.Point(3, 128)
        cmbPrintScheme2.Name = "cmbPrintScheme2"
        cmbPrintScheme2.Size = New System.Drawing.Size(197, ctaxable)
        cmbPrintScheme2.StrictItemSelect = False
        cmbPrintScheme2.SuppressNavigation = False
        cmbPrintScheme2.TabIndex = 3
        btnTestPrint1.Dock = DockStyle.Fill
        btnTestPrint1.Location = New System.Drawing.Point(206, 62)
        btnTestPrint1.Name = "btnTestPrint1"
        btnTestPrint1.Size = New System.Drawing.Size(89, ctax)
        btnTestPrint1.TabIndex = 4
        btnTestPrint1.Text = "Test Print"
        btnTestPrint1.UseVisualStyleBackColor = True
        btnTestPrint2.Dock = DockStyle.Fill
        btnTestPrint2.Location = New System.Drawing.Point(206, 128)
        btnTestPrint2.Name = "btnTestPrint2"
        btnTestPrint2.Size = New System.Drawing.Size(89, ctaxPer)
        btnTestPrint2.TabIndex = 5
        btnTestPrint2.Text = "Test Print"
        btnTestPrint2.UseVisualStyleBackColor = True
        lblPrintSettings.BackColor = Color.Black
        tlpPrint.SetColumnSpan(lblPrintSettings, 2)
        lblPrintSettings.DisableRightButtonSwap = False
        lblPrintSettings.Dock = DockStyle.Top
        lblPrintSettings.ForeColor = Color.White
        lblPrintSettings.Location = New System.Drawing.Point(3, 0)
        lblPrintSettings.Name = "lblPrintSettings"
        lblPrintSettings.SecondaryText = Nothing
        lblPrintSettings.Size = New System.Drawing.Size(292, 20)
        lblPrintSettings.TabIndex = 6
        lblPrintSettings.Text = "Print Settings"
        btnCloseprintSettings.Dock = DockStyle.Fill
        btnCloseprintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnCloseprintSettings.Location = New System.Drawing.Point(206, 164)
        btnCloseprintSettings.Name = "btnCloseprintSettings"
        btnCloseprintSettings.Size = New System.Drawing.Size(89, ctaxable)
        btnCloseprintSettings.TabIndex = 9
        btnCloseprintSettings.Text = "Close "
        btnCloseprintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnCloseprintSettings.UseVisualStyleBackColor = True
        batchDisplay.CellBorderStyle = TableLayoutPanelCellBorderStyle.InsetDouble
        batchDisplay.ColumnCount = 1
        batchDisplay.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        batchDisplay.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        batchDisplay.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        batchDisplay.Controls.Add(DGVBatch, 0, 1)
        batchDisplay.Controls.Add(LabelDCS9, 0, 0)
        batchDisplay.Location = New System.Drawing.Point(cStrOfferDetails, 152)
        batchDisplay.Name = "batchDisplay"
        batchDisplay.RowCount = 3
        batchDisplay.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 11.16505!))
        batchDisplay.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 88.83495!))
        batchDisplay.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        batchDisplay.Size = New System.Drawing.Size(674, 318)
        batchDisplay.TabIndex = 7
        batchDisplay.Visible = False
        DGVBatch.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DGVBatch.Dock = DockStyle.Fill
        DGVBatch.EditMode = DataGridViewEditMode.EditProgrammatically
        DGVBatch.Location = New System.Drawing.Point(6, cPrate)
        DGVBatch.MultiSelect = False
        DGVBatch.Name = "DGVBatch"
        DGVBatch.RowHeadersWidth = cBatchMode
        DGVBatch.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBatch.Size = New System.Drawing.Size(662, 248)
        DGVBatch.TabIndex = 0
        LabelDCS9.AutoSize = True
        LabelDCS9.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelDCS9.DisableRightButtonSwap = False
        LabelDCS9.Dock = DockStyle.Bottom
        LabelDCS9.Location = New System.Drawing.Point(6, 11)
        LabelDCS9.Name = "LabelDCS9"
        LabelDCS9.SecondaryText = Nothing
        LabelDCS9.Size = New System.Drawing.Size(662, cSRate3)
        LabelDCS9.TabIndex = 1
        LabelDCS9.Text = "Batches With different MRP / Expiry Found .Select Correct batch and Click Enter"
        LabelDCS9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        panelHold.BorderStyle = BorderStyle.Fixed3D
        panelHold.Controls.Add(Me.TableLayoutPanelDCS1)
        panelHold.Location = New System.Drawing.Point(244, -13)
        panelHold.Name = "panelHold"
        panelHold.Size = New System.Drawing.Size(777, 563)
        panelHold.TabIndex = 3
        TableLayoutPanelDCS1.ColumnCount = 5
        TableLayoutPanelDCS1.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        TableLayoutPanelDCS1.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.60126!))
        TableLayoutPanelDCS1.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.46625!))
        TableLayoutPanelDCS1.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.10656!))
        TableLayoutPanelDCS1.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.82593!))
        TableLayoutPanelDCS1.Controls.Add(lblSearchVchtype, 1, 1)
        TableLayoutPanelDCS1.Controls.Add(cmbVchtype, 1, 2)
        TableLayoutPanelDCS1.Controls.Add(BtnAllShow, 4, 2)
        TableLayoutPanelDCS1.Controls.Add(btnOKHold, 3, 6)
        TableLayoutPanelDCS1.Controls.Add(BtnCloseHold, 4, 6)
        TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS6, 0, 2)
        TableLayoutPanelDCS1.Controls.Add(txtSearchVchNo, 1, 3)
        TableLayoutPanelDCS1.Controls.Add(Label2, 0, 0)
        TableLayoutPanelDCS1.Controls.Add(DGVBillSearch, 1, 4)
        TableLayoutPanelDCS1.Controls.Add(lblSelectedVChIDS, 2, 1)
        TableLayoutPanelDCS1.Controls.Add(dtpFromDate, 2, 3)
        TableLayoutPanelDCS1.Controls.Add(dtptodate, 3, 3)
        TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS7, 1, 6)
        TableLayoutPanelDCS1.Dock = DockStyle.Fill
        TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        TableLayoutPanelDCS1.RowCount = 7
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 5.223881!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 6.471816!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 6.680584!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 61.36821!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 20.1068!))
        TableLayoutPanelDCS1.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        TableLayoutPanelDCS1.Size = New System.Drawing.Size(773, 559)
        TableLayoutPanelDCS1.TabIndex = 0
        lblSearchVchtype.AutoSize = True
        lblSearchVchtype.DisableRightButtonSwap = False
        lblSearchVchtype.Dock = DockStyle.Bottom
        lblSearchVchtype.Location = New System.Drawing.Point(153, cSRate5Per)
        lblSearchVchtype.Name = "lblSearchVchtype"
        lblSearchVchtype.SecondaryText = Nothing
        lblSearchVchtype.Size = New System.Drawing.Size(327, cSRate3)
        lblSearchVchtype.TabIndex = 0
        lblSearchVchtype.Text = "VoucherType"
        cmbVchtype.Dock = DockStyle.Fill
        cmbVchtype.DropDownStyle = ComboBoxStyle.DropDownList
        cmbVchtype.FocusBackColor = Color.White
        cmbVchtype.FocusForeColor = Color.Black
        cmbVchtype.FormattingEnabled = True
        cmbVchtype.Location = New System.Drawing.Point(153, 52)
        cmbVchtype.Name = "cmbVchtype"
        cmbVchtype.Size = New System.Drawing.Size(327, ctaxable)
        cmbVchtype.StrictItemSelect = False
        cmbVchtype.SuppressNavigation = False
        cmbVchtype.TabIndex = 1
        BtnAllShow.Appearance = Appearance.Button
        BtnAllShow.AutoSize = True
        BtnAllShow.Dock = DockStyle.Fill
        BtnAllShow.Location = New System.Drawing.Point(676, 52)
        BtnAllShow.Name = "BtnAllShow"
        TableLayoutPanelDCS1.SetRowSpan(BtnAllShow, 2)
        BtnAllShow.Size = New System.Drawing.Size(94, 57)
        BtnAllShow.TabIndex = 5
        BtnAllShow.TabStop = True
        BtnAllShow.UseVisualStyleBackColor = True
        btnOKHold.Dock = DockStyle.Fill
        btnOKHold.FlatStyle = FlatStyle.Flat
        btnOKHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnOKHold.Location = New System.Drawing.Point(582, 506)
        btnOKHold.Name = "btnOKHold"
        btnOKHold.Size = New System.Drawing.Size(88, cStrOfferDetails)
        btnOKHold.TabIndex = 7
        btnOKHold.Text = "Convert"
        btnOKHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnOKHold.UseVisualStyleBackColor = True
        BtnCloseHold.Dock = DockStyle.Fill
        BtnCloseHold.FlatStyle = FlatStyle.Flat
        BtnCloseHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCloseHold.Location = New System.Drawing.Point(676, 506)
        BtnCloseHold.Name = "BtnCloseHold"
        BtnCloseHold.Size = New System.Drawing.Size(94, cStrOfferDetails)
        BtnCloseHold.TabIndex = 8
        BtnCloseHold.Text = "Close"
        BtnCloseHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCloseHold.UseVisualStyleBackColor = True
        TableLayoutPanelDCS6.ColumnCount = 1
        TableLayoutPanelDCS6.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanelDCS6.Controls.Add(btnNotesProcessing, 0, 2)
        TableLayoutPanelDCS6.Controls.Add(btnOrder, 0, 3)
        TableLayoutPanelDCS6.Controls.Add(btnQuotation, 0, 4)
        TableLayoutPanelDCS6.Controls.Add(btntransform, 0, 5)
        TableLayoutPanelDCS6.Controls.Add(btnCancelledShow, 0, 1)
        TableLayoutPanelDCS6.Controls.Add(btnholdshow, 0, 0)
        TableLayoutPanelDCS6.Dock = DockStyle.Fill
        TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 52)
        TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        TableLayoutPanelDCS6.RowCount = 7
        TableLayoutPanelDCS1.SetRowSpan(TableLayoutPanelDCS6, 5)
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanelDCS6.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanelDCS6.Size = New System.Drawing.Size(144, 504)
        TableLayoutPanelDCS6.TabIndex = 9
        btnNotesProcessing.AutoSize = True
        btnNotesProcessing.Dock = DockStyle.Fill
        btnNotesProcessing.Image = My.Resources.Resources.delivarynote4545
        btnNotesProcessing.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnNotesProcessing.Location = New System.Drawing.Point(3, 163)
        btnNotesProcessing.Name = "btnNotesProcessing"
        btnNotesProcessing.Size = New System.Drawing.Size(138, 74)
        btnNotesProcessing.TabIndex = 0
        btnNotesProcessing.Text = "Note"
        btnNotesProcessing.UseVisualStyleBackColor = True
        btnOrder.AutoSize = True
        btnOrder.Dock = DockStyle.Fill
        btnOrder.Image = My.Resources.Resources.order4545
        btnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnOrder.Location = New System.Drawing.Point(3, 243)
        btnOrder.Name = "btnOrder"
        btnOrder.Size = New System.Drawing.Size(138, 74)
        btnOrder.TabIndex = 1
        btnOrder.Text = "Order"
        btnOrder.UseVisualStyleBackColor = True
        btnQuotation.AutoSize = True
        btnQuotation.Dock = DockStyle.Fill
        btnQuotation.Image = My.Resources.Resources.Quotation4545
        btnQuotation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnQuotation.Location = New System.Drawing.Point(3, 323)
        btnQuotation.Name = "btnQuotation"
        btnQuotation.Size = New System.Drawing.Size(138, 74)
        btnQuotation.TabIndex = 2
        btnQuotation.Text = "Quotation"
        btnQuotation.UseVisualStyleBackColor = True
        btntransform.AutoSize = True
        btntransform.Dock = DockStyle.Fill
        btntransform.Image = My.Resources.Resources.refresh1
        btntransform.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btntransform.Location = New System.Drawing.Point(3, 403)
        btntransform.Name = "btntransform"
        btntransform.Size = New System.Drawing.Size(138, 74)
        btntransform.TabIndex = 3
        btntransform.Text = "Transform"
        btntransform.UseVisualStyleBackColor = True
        btntransform.Visible = False
        btnCancelledShow.AutoSize = True
        btnCancelledShow.Checked = True
        btnCancelledShow.Dock = DockStyle.Fill
        btnCancelledShow.Image = My.Resources.Resources.cancel4545
        btnCancelledShow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnCancelledShow.Location = New System.Drawing.Point(3, 83)
        btnCancelledShow.Name = "btnCancelledShow"
        btnCancelledShow.Size = New System.Drawing.Size(138, 74)
        btnCancelledShow.TabIndex = 4
        btnCancelledShow.TabStop = True
        btnCancelledShow.Text = "Cancelled"
        btnCancelledShow.UseVisualStyleBackColor = True
        btnholdshow.AutoSize = True
        btnholdshow.Dock = DockStyle.Fill
        btnholdshow.Image = My.Resources.Resources.hold21
        btnholdshow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        btnholdshow.Location = New System.Drawing.Point(3, 3)
        btnholdshow.Name = "btnholdshow"
        btnholdshow.Size = New System.Drawing.Size(138, 74)
        btnholdshow.TabIndex = 5
        btnholdshow.Text = "Hold"
        btnholdshow.UseVisualStyleBackColor = True
        txtSearchVchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        txtSearchVchNo.DecimalPlaces = 0
        txtSearchVchNo.Dock = DockStyle.Fill
        txtSearchVchNo.FocusBackColor = Color.White
        txtSearchVchNo.FocusForeColor = Color.Black
        txtSearchVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        txtSearchVchNo.ForeColor = Color.Silver
        txtSearchVchNo.InlineText = "Voucher No no Search"
        txtSearchVchNo.IsNegativeAllowed = False
        txtSearchVchNo.Location = New System.Drawing.Point(153, 83)
        txtSearchVchNo.MaxLines = 0R
        txtSearchVchNo.MaxValue = 0R
        txtSearchVchNo.MinValue = 0R
        txtSearchVchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        txtSearchVchNo.Name = "txtSearchVchNo"
        txtSearchVchNo.ShowSearchButton = False
        txtSearchVchNo.Size = New System.Drawing.Size(327, ctaxPer)
        txtSearchVchNo.SuppressNavigation = False
        txtSearchVchNo.TabIndex = 0
        txtSearchVchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Integer
        Label2.AutoSize = True
        Label2.BackColor = SystemColors.ActiveCaptionText
        TableLayoutPanelDCS1.SetColumnSpan(Label2, 5)
        Label2.Dock = DockStyle.Fill
        Label2.ForeColor = SystemColors.ButtonHighlight
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(767, cSRate4Per)
        Label2.TabIndex = 10
        Label2.Text = "Advanced Features"
        DGVBillSearch.AllowUserToAddRows = False
        DGVBillSearch.AllowUserToDeleteRows = False
        DGVBillSearch.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        TableLayoutPanelDCS1.SetColumnSpan(DGVBillSearch, 4)
        DGVBillSearch.Dock = DockStyle.Fill
        DGVBillSearch.Location = New System.Drawing.Point(153, 115)
        DGVBillSearch.Name = "DGVBillSearch"
        DGVBillSearch.RowHeadersWidth = cBatchMode
        TableLayoutPanelDCS1.SetRowSpan(DGVBillSearch, 2)
        DGVBillSearch.Size = New System.Drawing.Size(617, 385)
        DGVBillSearch.TabIndex = 12
        lblSelectedVChIDS.AutoSize = True
        lblSelectedVChIDS.DisableRightButtonSwap = False
        lblSelectedVChIDS.Location = New System.Drawing.Point(486, cSRate4Per)
        lblSelectedVChIDS.Name = "lblSelectedVChIDS"
        lblSelectedVChIDS.SecondaryText = Nothing
        lblSelectedVChIDS.Size = New System.Drawing.Size(18, cSRate3)
        lblSelectedVChIDS.TabIndex = 11
        lblSelectedVChIDS.Text = ".."
        dtpFromDate.Dock = DockStyle.Fill
        dtpFromDate.Location = New System.Drawing.Point(486, 83)
        dtpFromDate.Name = "dtpFromDate"
        dtpFromDate.Size = New System.Drawing.Size(90, ctaxable)
        dtpFromDate.TabIndex = 13
        dtptodate.CustomFormat = "dd-MMM-yyyy"
        dtptodate.Dock = DockStyle.Fill
        dtptodate.FocusBackColor = Color.White
        dtptodate.FocusForeColor = Color.Black
        dtptodate.Format = DateTimePickerFormat.Custom
        dtptodate.Location = New System.Drawing.Point(582, 83)
        dtptodate.Name = "dtptodate"
        dtptodate.Size = New System.Drawing.Size(88, ctaxable)
        dtptodate.TabIndex = 1
        dtptodate.Value = New Date(2018, 10, ctaxPer, 0, 0, 0, 0)
        dtptodate.ValueFormatted = New Date(2018, 10, ctaxPer, 0, 0, 0, 0)
        TableLayoutPanelDCS7.ColumnCount = 2
        TableLayoutPanelDCS1.SetColumnSpan(TableLayoutPanelDCS7, 2)
        TableLayoutPanelDCS7.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        TableLayoutPanelDCS7.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        TableLayoutPanelDCS7.Controls.Add(txtOrderDetails, 1, 0)
        TableLayoutPanelDCS7.Controls.Add(txtDeliveryNoteDetails, 0, 0)
        TableLayoutPanelDCS7.Dock = DockStyle.Fill
        TableLayoutPanelDCS7.Location = New System.Drawing.Point(153, 506)
        TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        TableLayoutPanelDCS7.RowCount = 1
        TableLayoutPanelDCS7.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        TableLayoutPanelDCS7.Size = New System.Drawing.Size(423, cStrOfferDetails)
        TableLayoutPanelDCS7.TabIndex = 15
        txtOrderDetails.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        txtOrderDetails.DecimalPlaces = 0
        txtOrderDetails.Dock = DockStyle.Fill
        txtOrderDetails.FocusBackColor = Color.White
        txtOrderDetails.FocusForeColor = Color.Black
        txtOrderDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        txtOrderDetails.ForeColor = Color.Silver
        txtOrderDetails.InlineText = "Order or Quotation Details"
        txtOrderDetails.IsNegativeAllowed = False
        txtOrderDetails.Location = New System.Drawing.Point(214, 3)
        txtOrderDetails.MaxLines = 0R
        txtOrderDetails.MaxValue = 0R
        txtOrderDetails.MinValue = 0R
        txtOrderDetails.Multiline = True
        txtOrderDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        txtOrderDetails.Name = "txtOrderDetails"
        txtOrderDetails.ShowSearchButton = False
        txtOrderDetails.Size = New System.Drawing.Size(206, cFloodCessPer)
        txtOrderDetails.SuppressNavigation = False
        txtOrderDetails.TabIndex = 1
        txtOrderDetails.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Integer
        txtDeliveryNoteDetails.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        txtDeliveryNoteDetails.DecimalPlaces = 0
        txtDeliveryNoteDetails.Dock = DockStyle.Fill
        txtDeliveryNoteDetails.FocusBackColor = Color.White
        txtDeliveryNoteDetails.FocusForeColor = Color.Black
        txtDeliveryNoteDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        txtDeliveryNoteDetails.ForeColor = Color.Silver
        txtDeliveryNoteDetails.InlineText = "Delivery Note details"
        txtDeliveryNoteDetails.IsNegativeAllowed = False
        txtDeliveryNoteDetails.Location = New System.Drawing.Point(3, 3)
        txtDeliveryNoteDetails.MaxLines = 0R
        txtDeliveryNoteDetails.MaxValue = 0R
        txtDeliveryNoteDetails.MinValue = 0R
        txtDeliveryNoteDetails.Multiline = True
        txtDeliveryNoteDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        txtDeliveryNoteDetails.Name = "txtDeliveryNoteDetails"
        txtDeliveryNoteDetails.ShowSearchButton = False
        txtDeliveryNoteDetails.Size = New System.Drawing.Size(205, cFloodCessPer)
        txtDeliveryNoteDetails.SuppressNavigation = False
        txtDeliveryNoteDetails.TabIndex = 0
        txtDeliveryNoteDetails.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Integer
        dgvAccounts.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvAccounts.Columns.AddRange(New DataGridViewColumn() {Me.DESC, Me.TaxPer, Me.Amount, Me.DrLID, Me.DrLedger, Me.CrLID, Me.CrLedger})
        panelAccounts.SetColumnSpan(dgvAccounts, 2)
        dgvAccounts.Location = New System.Drawing.Point(3, cFloodCessPer)
        dgvAccounts.Name = "dgvAccounts"
        dgvAccounts.RowHeadersWidth = cBatchMode
        dgvAccounts.Size = New System.Drawing.Size(484, 222)
        dgvAccounts.TabIndex = 10
        DESC.HeaderText = "DESC"
        DESC.MinimumWidth = 6
        DESC.Name = "DESC"
        DESC.ReadOnly = True
        DESC.Width = 125
        TaxPer.HeaderText = "TaxPer"
        TaxPer.MinimumWidth = 6
        TaxPer.Name = "TaxPer"
        TaxPer.Width = 125
        Amount.HeaderText = "Amount"
        Amount.MinimumWidth = 6
        Amount.Name = "Amount"
        Amount.ReadOnly = True
        Amount.Width = 125
        DrLID.HeaderText = "DRLID"
        DrLID.MinimumWidth = 6
        DrLID.Name = "DrLID"
        DrLID.ReadOnly = True
        DrLID.Width = 125
        DrLedger.HeaderText = "DrLedger"
        DrLedger.MinimumWidth = 6
        DrLedger.Name = "DrLedger"
        DrLedger.ReadOnly = True
        DrLedger.Width = 125
        CrLID.HeaderText = "CrLID"
        CrLID.MinimumWidth = 6
        CrLID.Name = "CrLID"
        CrLID.ReadOnly = True
        CrLID.Width = 125
        CrLedger.HeaderText = "CrLedger"
        CrLedger.MinimumWidth = 6
        CrLedger.Name = "CrLedger"
        CrLedger.ReadOnly = True
        CrLedger.Width = 125
        btnAccounts.Location = New System.Drawing.Point(3, 3)
        btnAccounts.Name = "btnAccounts"
        btnAccounts.Size = New System.Drawing.Size(98, cSGST)
        btnAccounts.TabIndex = 11
        btnAccounts.Text = "btnAccounts"
        btnAccounts.UseVisualStyleBackColor = True
        panelAccounts.ColumnCount = 2
        panelAccounts.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        panelAccounts.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        panelAccounts.Controls.Add(btnAccounts, 0, 0)
        panelAccounts.Controls.Add(dgvAccounts, 0, 1)
        panelAccounts.Location = New System.Drawing.Point(280, 0)
        panelAccounts.Name = "panelAccounts"
        panelAccounts.RowCount = 2
        panelAccounts.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 15.24164!))
        panelAccounts.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 84.75836!))
        panelAccounts.Size = New System.Drawing.Size(490, 269)
        panelAccounts.TabIndex = 8
        panelProfit.Controls.Add(Me.TableLayoutPanelDCS9)
        panelProfit.Location = New System.Drawing.Point(82, 56)
        panelProfit.Name = "panelProfit"
        panelProfit.Size = New System.Drawing.Size(580, 228)
        panelProfit.TabIndex = 9
        panelProfit.Visible = False
        TableLayoutPanelDCS9.ColumnCount = 2
        TableLayoutPanelDCS9.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanelDCS9.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        TableLayoutPanelDCS9.Controls.Add(tabRates, 0, 1)
        TableLayoutPanelDCS9.Controls.Add(lblItemratesCaption, 0, 0)
        TableLayoutPanelDCS9.Controls.Add(btnCloseprofitPanel, 1, 0)
        TableLayoutPanelDCS9.Dock = DockStyle.Fill
        TableLayoutPanelDCS9.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        TableLayoutPanelDCS9.RowCount = 2
        TableLayoutPanelDCS9.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        TableLayoutPanelDCS9.RowStyles.Add(New RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanelDCS9.Size = New System.Drawing.Size(580, 228)
        TableLayoutPanelDCS9.TabIndex = 1
        TableLayoutPanelDCS9.SetColumnSpan(tabRates, 2)
        tabRates.Controls.Add(Me.Profit)
        tabRates.Controls.Add(Me.Rates)
        tabRates.Controls.Add(Me.BillProfit)
        tabRates.Dock = DockStyle.Fill
        tabRates.Location = New System.Drawing.Point(3, cIGST)
        tabRates.Name = "tabRates"
        tabRates.SelectedIndex = 0
        tabRates.Size = New System.Drawing.Size(574, 193)
        tabRates.TabIndex = 0
        Profit.Controls.Add(Me.tlpItemProfit)
        Profit.Location = New System.Drawing.Point(4, ctaxPer)
        Profit.Name = "Profit"
        Profit.Padding = New Padding(3)
        Profit.Size = New System.Drawing.Size(566, 159)
        Profit.TabIndex = 0
        Profit.Text = "Item Profit [F11]"
        Profit.UseVisualStyleBackColor = True
        tlpItemProfit.ColumnCount = 4
        tlpItemProfit.ColumnStyles.Add(New ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
    End Sub

End Class
