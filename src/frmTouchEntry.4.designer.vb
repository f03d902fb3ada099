Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.dgvSubMenu1.AllowUserToAddRows = False
        Me.dgvSubMenu1.AllowUserToDeleteRows = False
        Me.dgvSubMenu1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvSubMenu1.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgvSubMenu1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSubMenu1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSubMenu1.Location = New System.Drawing.Point(732, 57)
        Me.dgvSubMenu1.Name = "dgvSubMenu1"
        Me.dgvSubMenu1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSubMenu1.Size = New System.Drawing.Size(cBlnOfferItem, 290)
        Me.dgvSubMenu1.TabIndex = 0
        '
        'dgvSubMenu
        '
        Me.dgvSubMenu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.dgvSubMenu, 7)
        Me.dgvSubMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSubMenu.Location = New System.Drawing.Point(3, 57)
        Me.dgvSubMenu.Name = "dgvSubMenu"
        Me.dgvSubMenu.RowTemplate.Height = cAPRate
        Me.dgvSubMenu.Size = New System.Drawing.Size(723, 290)
        Me.dgvSubMenu.TabIndex = 18
        '
        'batchDisplay
        '
        Me.batchDisplay.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.batchDisplay.ColumnCount = 1
        Me.batchDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.batchDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.batchDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.batchDisplay.Controls.Add(Me.DGVBatch, 0, 1)
        Me.batchDisplay.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.batchDisplay.Location = New System.Drawing.Point(99, CMaxRate)
        Me.batchDisplay.Name = "batchDisplay"
        Me.batchDisplay.RowCount = 3
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.16505!))
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.83495!))
        Me.batchDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.batchDisplay.Size = New System.Drawing.Size(501, 219)
        Me.batchDisplay.TabIndex = 6
        Me.batchDisplay.Visible = False
        '
        'DGVBatch
        '
        Me.DGVBatch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBatch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVBatch.Location = New System.Drawing.Point(6, cGrossValueAfterRateDiscount)
        Me.DGVBatch.MultiSelect = False
        Me.DGVBatch.Name = "DGVBatch"
        Me.DGVBatch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVBatch.Size = New System.Drawing.Size(489, 160)
        Me.DGVBatch.TabIndex = 0
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(6, 3)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(489, ctax)
        Me.LabelDCS1.TabIndex = 1
        Me.LabelDCS1.Text = "Batches With different MRP / Expiry Found .Select Correct batch and Click Enter"
        '
        'panelPrintSettings
        '
        Me.panelPrintSettings.Controls.Add(Me.tlpPrint)
        Me.panelPrintSettings.Location = New System.Drawing.Point(cItemID, 76)
        Me.panelPrintSettings.Name = "panelPrintSettings"
        Me.panelPrintSettings.Size = New System.Drawing.Size(466, 234)
        Me.panelPrintSettings.TabIndex = 9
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
        Me.tlpPrint.Name = "tlpPrint"
        Me.tlpPrint.RowCount = 6
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.44304!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.39241!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.95726!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.08547!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.81197!))
        Me.tlpPrint.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.49573!))
        Me.tlpPrint.Size = New System.Drawing.Size(466, 234)
        Me.tlpPrint.TabIndex = 0
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(3, cRateinclusive)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(312, cCGST)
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
        Me.cmbPrintScheme1.Location = New System.Drawing.Point(3, 53)
        Me.cmbPrintScheme1.Name = "cmbPrintScheme1"
        Me.cmbPrintScheme1.Size = New System.Drawing.Size(312, cGrossValueAfterRateDiscount)
        Me.cmbPrintScheme1.StrictItemSelect = False
        Me.cmbPrintScheme1.SuppressNavigation = False
        Me.cmbPrintScheme1.TabIndex = 1
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 109)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(312, cCGST)
        Me.LabelDCS7.TabIndex = 2
        Me.LabelDCS7.Text = "Print Scheme 2"
        '
        'cmbPrintScheme2
        '
        Me.cmbPrintScheme2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrintScheme2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrintScheme2.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrintScheme2.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrintScheme2.FormattingEnabled = True
        Me.cmbPrintScheme2.Location = New System.Drawing.Point(3, 135)
        Me.cmbPrintScheme2.Name = "cmbPrintScheme2"
        Me.cmbPrintScheme2.Size = New System.Drawing.Size(312, cGrossValueAfterRateDiscount)
        Me.cmbPrintScheme2.StrictItemSelect = False
        Me.cmbPrintScheme2.SuppressNavigation = False
        Me.cmbPrintScheme2.TabIndex = 3
        '
        'btnTestPrint1
        '
        Me.btnTestPrint1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestPrint1.Location = New System.Drawing.Point(321, 53)
        Me.btnTestPrint1.Name = "btnTestPrint1"
        Me.btnTestPrint1.Size = New System.Drawing.Size(142, cGrossValueAfterRateDiscount)
        Me.btnTestPrint1.TabIndex = 4
        Me.btnTestPrint1.Text = "Test Print"
        Me.btnTestPrint1.UseVisualStyleBackColor = True
        '
        'btnTestPrint2
        '
        Me.btnTestPrint2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTestPrint2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTestPrint2.Location = New System.Drawing.Point(321, 135)
        Me.btnTestPrint2.Name = "btnTestPrint2"
        Me.btnTestPrint2.Size = New System.Drawing.Size(142, cCCessPer)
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
        Me.lblPrintSettings.Size = New System.Drawing.Size(460, cAPRate)
        Me.lblPrintSettings.TabIndex = 6
        Me.lblPrintSettings.Text = "Print Settings"
        '
        'btnCloseprintSettings
        '
        Me.btnCloseprintSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseprintSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseprintSettings.Image = My.Resources.Resources.close_NW
        Me.btnCloseprintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCloseprintSettings.Location = New System.Drawing.Point(321, 172)
        Me.btnCloseprintSettings.Name = "btnCloseprintSettings"
        Me.btnCloseprintSettings.Size = New System.Drawing.Size(142, 59)
        Me.btnCloseprintSettings.TabIndex = 9
        Me.btnCloseprintSettings.Text = "Close "
        Me.btnCloseprintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseprintSettings.UseVisualStyleBackColor = True
        '
        'panelHold
        '
        Me.panelHold.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelHold.Controls.Add(Me.TableLayoutPanelDCS8)
        Me.panelHold.Location = New System.Drawing.Point(185, 65)
        Me.panelHold.Name = "panelHold"
        Me.panelHold.Size = New System.Drawing.Size(829, 563)
        Me.panelHold.TabIndex = 10
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 5
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.60126!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.46625!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.10656!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.82593!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtOrderDetails, 0, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtDeliveryNoteDetails, 0, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.lblSearchVchtype, 1, 1)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.cmbVchtype, 1, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.BtnAllShow, 4, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.btnOKHold, 3, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.BtnCloseHold, 4, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.TableLayoutPanelDCS9, 0, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtSearchVchNo, 1, 3)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.lblSelectedVChIDS, 2, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.dtpFromDate, 2, 3)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.dtptodate, 3, 3)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.DGVBillSearch, 1, 4)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 7
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.426559!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.237424!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.639839!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.57545!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.1068!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(825, 559)
        Me.TableLayoutPanelDCS8.TabIndex = 0
        '
        'txtOrderDetails
        '
        Me.txtOrderDetails.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.text
        Me.txtOrderDetails.DecimalPlaces = 0
        Me.txtOrderDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOrderDetails.FocusBackColor = System.Drawing.Color.White
        Me.txtOrderDetails.FocusForeColor = System.Drawing.Color.Black
        Me.txtOrderDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOrderDetails.ForeColor = System.Drawing.Color.Silver
        Me.txtOrderDetails.InlineText = "Order or Quotation Details"
        Me.txtOrderDetails.IsNegativeAllowed = False
        Me.txtOrderDetails.Location = New System.Drawing.Point(514, 524)
        Me.txtOrderDetails.MaxLines = 0R
        Me.txtOrderDetails.MaxValue = 0R
        Me.txtOrderDetails.MinValue = 0R
        Me.txtOrderDetails.Multiline = True
        Me.txtOrderDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrderDetails.Name = "txtOrderDetails"
        Me.txtOrderDetails.ShowSearchButton = False
        Me.txtOrderDetails.Size = New System.Drawing.Size(98, cCCompCessQty)
        Me.txtOrderDetails.SuppressNavigation = False
        Me.txtOrderDetails.TabIndex = 17
        Me.txtOrderDetails.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.alphaNumericCaps
        '
        'txtDeliveryNoteDetails
        '
        Me.txtDeliveryNoteDetails.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.text
        Me.txtDeliveryNoteDetails.DecimalPlaces = 0
        Me.txtDeliveryNoteDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeliveryNoteDetails.FocusBackColor = System.Drawing.Color.White
        Me.txtDeliveryNoteDetails.FocusForeColor = System.Drawing.Color.Black
        Me.txtDeliveryNoteDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDeliveryNoteDetails.ForeColor = System.Drawing.Color.Silver
        Me.txtDeliveryNoteDetails.InlineText = "Delivery Note details"
        Me.txtDeliveryNoteDetails.IsNegativeAllowed = False
        Me.txtDeliveryNoteDetails.Location = New System.Drawing.Point(153, 524)
        Me.txtDeliveryNoteDetails.MaxLines = 0R
        Me.txtDeliveryNoteDetails.MaxValue = 0R
        Me.txtDeliveryNoteDetails.MinValue = 0R
        Me.txtDeliveryNoteDetails.Multiline = True
        Me.txtDeliveryNoteDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeliveryNoteDetails.Name = "txtDeliveryNoteDetails"
        Me.txtDeliveryNoteDetails.ShowSearchButton = False
        Me.txtDeliveryNoteDetails.Size = New System.Drawing.Size(355, cCCompCessQty)
        Me.txtDeliveryNoteDetails.SuppressNavigation = False
        Me.txtDeliveryNoteDetails.TabIndex = 16
        Me.txtDeliveryNoteDetails.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.alphaNumericCaps
        '
        'lblSearchVchtype
        '
        Me.lblSearchVchtype.AutoSize = True
        Me.lblSearchVchtype.DisableRightButtonSwap = False
        Me.lblSearchVchtype.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSearchVchtype.Location = New System.Drawing.Point(153, cAPRate)
        Me.lblSearchVchtype.Name = "lblSearchVchtype"
        Me.lblSearchVchtype.SecondaryText = Nothing
        Me.lblSearchVchtype.Size = New System.Drawing.Size(355, cSGST)
        Me.lblSearchVchtype.TabIndex = 0
        Me.lblSearchVchtype.Text = "VoucherType"
        '
        'cmbVchtype
        '
        Me.cmbVchtype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbVchtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVchtype.FocusBackColor = System.Drawing.Color.White
        Me.cmbVchtype.FocusForeColor = System.Drawing.Color.Black
        Me.cmbVchtype.FormattingEnabled = True
        Me.cmbVchtype.Location = New System.Drawing.Point(153, 49)
        Me.cmbVchtype.Name = "cmbVchtype"
        Me.cmbVchtype.Size = New System.Drawing.Size(355, cGrossValueAfterRateDiscount)
        Me.cmbVchtype.StrictItemSelect = False
        Me.cmbVchtype.SuppressNavigation = False
        Me.cmbVchtype.TabIndex = 1
        '
        'BtnAllShow
        '
        Me.BtnAllShow.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnAllShow.AutoSize = True
        Me.BtnAllShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAllShow.Image = My.Resources.Resources.search
        Me.BtnAllShow.Location = New System.Drawing.Point(719, 49)
        Me.BtnAllShow.Name = "BtnAllShow"
        Me.TableLayoutPanelDCS8.SetRowSpan(Me.BtnAllShow, 2)
        Me.BtnAllShow.Size = New System.Drawing.Size(103, 58)
        Me.BtnAllShow.TabIndex = 5
        Me.BtnAllShow.TabStop = True
        Me.BtnAllShow.UseVisualStyleBackColor = True
        '
        'btnOKHold
        '
        Me.btnOKHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOKHold.Image = My.Resources.Resources.enter_30_x30
        Me.btnOKHold.Location = New System.Drawing.Point(618, 524)
        Me.btnOKHold.Name = "btnOKHold"
        Me.btnOKHold.Size = New System.Drawing.Size(95, cCCompCessQty)
        Me.btnOKHold.TabIndex = 7
        Me.btnOKHold.UseVisualStyleBackColor = True
        '
        'BtnCloseHold
        '
        Me.BtnCloseHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCloseHold.Image = My.Resources.Resources.close_NW
        Me.BtnCloseHold.Location = New System.Drawing.Point(719, 524)
        Me.BtnCloseHold.Name = "BtnCloseHold"
        Me.BtnCloseHold.Size = New System.Drawing.Size(103, cCCompCessQty)
        Me.BtnCloseHold.TabIndex = 8
        Me.BtnCloseHold.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.ColumnCount = 1
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnNotesProcessing, 0, 2)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnOrder, 0, 3)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnQuotation, 0, 4)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btntransform, 0, 5)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnCancelledShow, 0, 1)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.btnholdshow, 0, 0)
        Me.TableLayoutPanelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(3, 49)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 7
        Me.TableLayoutPanelDCS8.SetRowSpan(Me.TableLayoutPanelDCS9, 5)
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(144, 507)
        Me.TableLayoutPanelDCS9.TabIndex = 9
        '
        'btnNotesProcessing
        '
        Me.btnNotesProcessing.AutoSize = True
        Me.btnNotesProcessing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNotesProcessing.Image = My.Resources.Resources.delivarynote4545
        Me.btnNotesProcessing.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNotesProcessing.Location = New System.Drawing.Point(3, 165)
        Me.btnNotesProcessing.Name = "btnNotesProcessing"
        Me.btnNotesProcessing.Size = New System.Drawing.Size(138, 75)
        Me.btnNotesProcessing.TabIndex = 0
        Me.btnNotesProcessing.Text = "Delivery Note"
        Me.btnNotesProcessing.UseVisualStyleBackColor = True
        '
        'btnOrder
        '
        Me.btnOrder.AutoSize = True
        Me.btnOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOrder.Image = My.Resources.Resources.order4545
        Me.btnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrder.Location = New System.Drawing.Point(3, 246)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(138, 75)
        Me.btnOrder.TabIndex = 1
        Me.btnOrder.Text = "Order"
        Me.btnOrder.UseVisualStyleBackColor = True
        '
        'btnQuotation
        '
        Me.btnQuotation.AutoSize = True
        Me.btnQuotation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnQuotation.Image = My.Resources.Resources.Quotation4545
        Me.btnQuotation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuotation.Location = New System.Drawing.Point(3, 327)
        Me.btnQuotation.Name = "btnQuotation"
        Me.btnQuotation.Size = New System.Drawing.Size(138, 75)
        Me.btnQuotation.TabIndex = 2
        Me.btnQuotation.Text = "Quotation"
        Me.btnQuotation.UseVisualStyleBackColor = True
        '
        'btntransform
        '
        Me.btntransform.AutoSize = True
        Me.btntransform.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btntransform.Image = My.Resources.Resources.refresh45
        Me.btntransform.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btntransform.Location = New System.Drawing.Point(3, 408)
        Me.btntransform.Name = "btntransform"
        Me.btntransform.Size = New System.Drawing.Size(138, 75)
        Me.btntransform.TabIndex = 3
        Me.btntransform.Text = "Transform"
        Me.btntransform.UseVisualStyleBackColor = True
        Me.btntransform.Visible = False
        '
        'btnCancelledShow
        '
        Me.btnCancelledShow.AutoSize = True
        Me.btnCancelledShow.Checked = True
        Me.btnCancelledShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancelledShow.Image = My.Resources.Resources.cancel4545
        Me.btnCancelledShow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelledShow.Location = New System.Drawing.Point(3, 84)
        Me.btnCancelledShow.Name = "btnCancelledShow"
        Me.btnCancelledShow.Size = New System.Drawing.Size(138, 75)
        Me.btnCancelledShow.TabIndex = 4
        Me.btnCancelledShow.TabStop = True
        Me.btnCancelledShow.Text = "Cancelled"
        Me.btnCancelledShow.UseVisualStyleBackColor = True
        '
        'btnholdshow
        '
        Me.btnholdshow.AutoSize = True
        Me.btnholdshow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnholdshow.Image = My.Resources.Resources.hold4545
        Me.btnholdshow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnholdshow.Location = New System.Drawing.Point(3, 3)
        Me.btnholdshow.Name = "btnholdshow"
        Me.btnholdshow.Size = New System.Drawing.Size(138, 75)
        Me.btnholdshow.TabIndex = 5
        Me.btnholdshow.Text = "Hold"
        Me.btnholdshow.UseVisualStyleBackColor = True
        '
        'txtSearchVchNo
        '
        Me.txtSearchVchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchVchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtSearchVchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearchVchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearchVchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtSearchVchNo.Location = New System.Drawing.Point(153, 80)
        Me.txtSearchVchNo.Name = "txtSearchVchNo"
        Me.txtSearchVchNo.Size = New System.Drawing.Size(355, cCCessPer)
        Me.txtSearchVchNo.StrictItemSelect = False
        Me.txtSearchVchNo.SuppressNavigation = False
        Me.txtSearchVchNo.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.Label6, 5)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(819, cAPRate)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Advanced Features"
        '
        'lblSelectedVChIDS
        '
        Me.lblSelectedVChIDS.AutoSize = True
        Me.lblSelectedVChIDS.DisableRightButtonSwap = False
        Me.lblSelectedVChIDS.Location = New System.Drawing.Point(514, 46)
        Me.lblSelectedVChIDS.Name = "lblSelectedVChIDS"
        Me.lblSelectedVChIDS.SecondaryText = Nothing
        Me.lblSelectedVChIDS.Size = New System.Drawing.Size(cPrate, cCGST)
        Me.lblSelectedVChIDS.TabIndex = 11
        Me.lblSelectedVChIDS.Text = "00"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(514, 80)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(98, cGrossValueAfterRateDiscount)
        Me.dtpFromDate.TabIndex = 14
        '
        'dtptodate
        '
        Me.dtptodate.CustomFormat = "dd-MMM-yyyy"
        Me.dtptodate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtptodate.FocusBackColor = System.Drawing.Color.White
        Me.dtptodate.FocusForeColor = System.Drawing.Color.Black
        Me.dtptodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptodate.Location = New System.Drawing.Point(618, 80)
        Me.dtptodate.Name = "dtptodate"
        Me.dtptodate.Size = New System.Drawing.Size(95, cGrossValueAfterRateDiscount)
        Me.dtptodate.TabIndex = 15
        Me.dtptodate.Value = New Date(2018, 10, cNonTaxable, 0, 0, 0, 0)
        Me.dtptodate.ValueFormatted = New Date(2018, 10, cNonTaxable, 0, 0, 0, 0)
        '
        'DGVBillSearch
        '
        Me.DGVBillSearch.AllowUserToAddRows = False
        Me.DGVBillSearch.AllowUserToDeleteRows = False
        Me.DGVBillSearch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBillSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.DGVBillSearch, 4)
        Me.DGVBillSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBillSearch.Location = New System.Drawing.Point(153, 113)
        Me.DGVBillSearch.Name = "DGVBillSearch"
        Me.TableLayoutPanelDCS8.SetRowSpan(Me.DGVBillSearch, 2)
        Me.DGVBillSearch.Size = New System.Drawing.Size(669, 405)
        Me.DGVBillSearch.TabIndex = 18
        '
        'panelAccounts
        '
        Me.panelAccounts.ColumnCount = 2
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelAccounts.Controls.Add(Me.btnAccounts, 0, 0)
        Me.panelAccounts.Controls.Add(Me.dgvAccounts, 0, 1)
        Me.panelAccounts.Location = New System.Drawing.Point(270, 212)
        Me.panelAccounts.Name = "panelAccounts"
        Me.panelAccounts.RowCount = 2
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.24164!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.75836!))
        Me.panelAccounts.Size = New System.Drawing.Size(490, 269)
        Me.panelAccounts.TabIndex = 11
        '
        'btnAccounts
        '
        Me.btnAccounts.Location = New System.Drawing.Point(3, 3)
        Me.btnAccounts.Name = "btnAccounts"
        Me.btnAccounts.Size = New System.Drawing.Size(98, cFloodCessPer)
        Me.btnAccounts.TabIndex = 11
        Me.btnAccounts.Text = "btnAccounts"
        Me.btnAccounts.UseVisualStyleBackColor = True
        '
        'dgvAccounts
        '
        Me.dgvAccounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccounts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DESC, Me.TaxPer, Me.Amount, Me.DrLID, Me.DrLedger, Me.CrLID, Me.CrLedger})
        Me.panelAccounts.SetColumnSpan(Me.dgvAccounts, 2)
        Me.dgvAccounts.Location = New System.Drawing.Point(3, 44)
        Me.dgvAccounts.Name = "dgvAccounts"
        Me.dgvAccounts.Size = New System.Drawing.Size(484, 222)
        Me.dgvAccounts.TabIndex = 10
        Me.dgvAccounts.TabStop = False
        '
        'DESC
        '
        Me.DESC.HeaderText = "DESC"
        Me.DESC.Name = "DESC"
        Me.DESC.ReadOnly = True
        '
        'TaxPer
        '
        Me.TaxPer.HeaderText = "TaxPer"
        Me.TaxPer.Name = "TaxPer"
        '
        'Amount
        '
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        '
        'DrLID
        '
        Me.DrLID.HeaderText = "DRLID"
        Me.DrLID.Name = "DrLID"
        Me.DrLID.ReadOnly = True
        '
        'DrLedger
        '
        Me.DrLedger.HeaderText = "DrLedger"
        Me.DrLedger.Name = "DrLedger"
        Me.DrLedger.ReadOnly = True
        '
        'CrLID
        '
        Me.CrLID.HeaderText = "CrLID"
        Me.CrLID.Name = "CrLID"
        Me.CrLID.ReadOnly = True
        '
        'CrLedger
        '
        Me.CrLedger.HeaderText = "CrLedger"
        Me.CrLedger.Name = "CrLedger"
        Me.CrLedger.ReadOnly = True
        '
        'panelSearchReturn
        '
        Me.panelSearchReturn.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.panelSearchReturn.Location = New System.Drawing.Point(100, 0)
        Me.panelSearchReturn.Name = "panelSearchReturn"
        Me.panelSearchReturn.Size = New System.Drawing.Size(707, 293)
        Me.panelSearchReturn.TabIndex = 12
        Me.panelSearchReturn.Visible = False
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS2, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblReturnDetails, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnSearchreturn, 0, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnCloseReturn, 1, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS3, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblReturnAmount, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS4, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtSearchReturn, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblReturnBillDetails, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblBalance, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS5, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS8, 0, 6)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 9
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.167235!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.6041!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.99317!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.119454!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.849829!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.96928!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.215017!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.04096!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.43003!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(707, 293)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(3, cNonTaxable)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(347, cCGST)
        Me.LabelDCS2.TabIndex = 0
        Me.LabelDCS2.Text = "Enter Invoice No to Process Return"
        '
        'lblReturnDetails
        '
        Me.lblReturnDetails.AutoSize = True
        Me.lblReturnDetails.DisableRightButtonSwap = False
        Me.lblReturnDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReturnDetails.Location = New System.Drawing.Point(356, 53)
        Me.lblReturnDetails.Name = "lblReturnDetails"
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.lblReturnDetails, 6)
        Me.lblReturnDetails.SecondaryText = Nothing
        Me.lblReturnDetails.Size = New System.Drawing.Size(348, 184)
        Me.lblReturnDetails.TabIndex = 2
        '
        'btnSearchreturn
        '
        Me.btnSearchreturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearchreturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchreturn.Location = New System.Drawing.Point(3, 240)
        Me.btnSearchreturn.Name = "btnSearchreturn"
        Me.btnSearchreturn.Size = New System.Drawing.Size(347, 50)
        Me.btnSearchreturn.TabIndex = 3
        Me.btnSearchreturn.Text = "Search Return"
        Me.btnSearchreturn.UseVisualStyleBackColor = True
        '
        'btnCloseReturn
        '
        Me.btnCloseReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseReturn.Location = New System.Drawing.Point(356, 240)
        Me.btnCloseReturn.Name = "btnCloseReturn"
        Me.btnCloseReturn.Size = New System.Drawing.Size(348, 50)
        Me.btnCloseReturn.TabIndex = 4
        Me.btnCloseReturn.Text = "Close"
        Me.btnCloseReturn.UseVisualStyleBackColor = True
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.LabelDCS3, 2)
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.ForeColor = System.Drawing.Color.White
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(701, ctax)
        Me.LabelDCS3.TabIndex = 5
        Me.LabelDCS3.Text = "Return Details Entry Options"
        '
        'lblReturnAmount
        '
        Me.lblReturnAmount.AutoSize = True
        Me.lblReturnAmount.BackColor = System.Drawing.Color.Black
        Me.lblReturnAmount.DisableRightButtonSwap = False
        Me.lblReturnAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReturnAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturnAmount.ForeColor = System.Drawing.Color.Red
        Me.lblReturnAmount.Location = New System.Drawing.Point(3, 192)
        Me.lblReturnAmount.Name = "lblReturnAmount"
        Me.lblReturnAmount.SecondaryText = Nothing
        Me.lblReturnAmount.Size = New System.Drawing.Size(347, 45)
        Me.lblReturnAmount.TabIndex = 7
        Me.lblReturnAmount.Text = "ReturnAmount"
        Me.lblReturnAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(356, cNonTaxable)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(348, cCGST)
        Me.LabelDCS4.TabIndex = 18
        Me.LabelDCS4.Text = "Return Voucher Details"
        '
        'txtSearchReturn
        '
        Me.txtSearchReturn.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.text
        Me.txtSearchReturn.DecimalPlaces = 0
        Me.txtSearchReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchReturn.FocusBackColor = System.Drawing.Color.White
        Me.txtSearchReturn.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearchReturn.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearchReturn.ForeColor = System.Drawing.Color.Silver
        Me.txtSearchReturn.InlineText = "Enter Return No here"
        Me.txtSearchReturn.IsNegativeAllowed = False
        Me.txtSearchReturn.Location = New System.Drawing.Point(3, 56)
        Me.txtSearchReturn.MaxLines = 0R
        Me.txtSearchReturn.MaxValue = 0R
        Me.txtSearchReturn.MinValue = 0R
        Me.txtSearchReturn.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearchReturn.Name = "txtSearchReturn"
        Me.txtSearchReturn.ShowSearchButton = True
        Me.txtSearchReturn.Size = New System.Drawing.Size(347, cNonTaxable)
        Me.txtSearchReturn.SuppressNavigation = False
        Me.txtSearchReturn.TabIndex = 1
        Me.txtSearchReturn.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.alphaNumericCaps
        '
        'lblReturnBillDetails
        '
        Me.lblReturnBillDetails.AutoSize = True
        Me.lblReturnBillDetails.DisableRightButtonSwap = False
        Me.lblReturnBillDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReturnBillDetails.Location = New System.Drawing.Point(3, 93)
        Me.lblReturnBillDetails.Name = "lblReturnBillDetails"
        Me.lblReturnBillDetails.SecondaryText = Nothing
        Me.lblReturnBillDetails.Size = New System.Drawing.Size(347, 14)
        Me.lblReturnBillDetails.TabIndex = 6
        Me.lblReturnBillDetails.Text = "0000"
        Me.lblReturnBillDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(3, 129)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(347, cCoolie)
        Me.lblBalance.TabIndex = 17
        Me.lblBalance.Text = "00.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 107)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(347, cSGST)
        Me.LabelDCS5.TabIndex = 19
        Me.LabelDCS5.Text = "Bill Amount"
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 169)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(347, cCGST)
        Me.LabelDCS8.TabIndex = ctax
        Me.LabelDCS8.Text = "Return Amount"
        '
        'panelSettings
        '
        Me.panelSettings.ColumnCount = 2
        Me.panelSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelSettings.Controls.Add(Me.btnWhatsApp, 1, 7)
        Me.panelSettings.Controls.Add(Me.btnSMS, 0, 7)
        Me.panelSettings.Controls.Add(Me.btnConvert, 1, 4)
        Me.panelSettings.Controls.Add(Me.btnMyreport, 0, 4)
        Me.panelSettings.Controls.Add(Me.btnExcel, 1, 3)
        Me.panelSettings.Controls.Add(Me.btnRefresh, 0, 1)
        Me.panelSettings.Controls.Add(Me.btnprintSettings, 0, 3)
        Me.panelSettings.Controls.Add(Me.btnCancel, 1, 1)
        Me.panelSettings.Controls.Add(Me.lblSettingsCaption, 0, 0)
        Me.panelSettings.Controls.Add(Me.btnsettings, 1, 2)
        Me.panelSettings.Controls.Add(Me.lblPriceList, 0, 5)
        Me.panelSettings.Controls.Add(Me.cmbPriceList, 1, 5)
        Me.panelSettings.Controls.Add(Me.lblStaff, 0, 6)
        Me.panelSettings.Controls.Add(Me.cmbStaff, 1, 6)
        Me.panelSettings.Controls.Add(Me.btnReturn, 0, 2)
    End Sub

End Class
