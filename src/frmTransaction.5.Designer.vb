Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.DGVBatch.Location = New System.Drawing.Point(6, cFreeBeforeOffer)
        Me.DGVBatch.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.DGVBatch.MultiSelect = False
        Me.DGVBatch.Name = "DGVBatch"
        Me.DGVBatch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVBatch.Size = New System.Drawing.Size(662, 246)
        Me.DGVBatch.TabIndex = 0
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS9.Location = New System.Drawing.Point(6, 3)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(394, cAgentCommPer)
        Me.LabelDCS9.TabIndex = 1
        Me.LabelDCS9.Text = "Batches With different MRP / Expiry Found .Select Correct batch and Click Enter"
        Me.LabelDCS9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblclose
        '
        Me.lblclose.AutoSize = True
        Me.lblclose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblclose.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblclose.Location = New System.Drawing.Point(409, 3)
        Me.lblclose.Name = "lblclose"
        Me.lblclose.Size = New System.Drawing.Size(259, cAgentCommPer)
        Me.lblclose.TabIndex = 2
        Me.lblclose.Text = "X"
        Me.lblclose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelHold
        '
        Me.panelHold.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelHold.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.panelHold.Location = New System.Drawing.Point(205, 8)
        Me.panelHold.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelHold.Name = "panelHold"
        Me.panelHold.Size = New System.Drawing.Size(777, 563)
        Me.panelHold.TabIndex = 3
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 5
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.60126!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.46625!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.10656!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.82593!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblSearchVchtype, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmbVchtype, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.BtnAllShow, 4, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnOKHold, 3, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.BtnCloseHold, 4, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS6, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSearchVchNo, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVBillSearch, 1, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblSelectedVChIDS, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpFromDate, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtptodate, 3, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS7, 1, 6)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 100, 3, 2)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 7
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.223881!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.471816!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.680584!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.36821!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.1068!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(773, 559)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblSearchVchtype
        '
        Me.lblSearchVchtype.AutoSize = True
        Me.lblSearchVchtype.DisableRightButtonSwap = False
        Me.lblSearchVchtype.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSearchVchtype.Location = New System.Drawing.Point(153, cRateinclusive)
        Me.lblSearchVchtype.Name = "lblSearchVchtype"
        Me.lblSearchVchtype.SecondaryText = Nothing
        Me.lblSearchVchtype.Size = New System.Drawing.Size(327, cCGST)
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
        Me.cmbVchtype.Location = New System.Drawing.Point(153, 51)
        Me.cmbVchtype.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbVchtype.Name = "cmbVchtype"
        Me.cmbVchtype.Size = New System.Drawing.Size(327, cNonTaxable)
        Me.cmbVchtype.StrictItemSelect = False
        Me.cmbVchtype.SuppressNavigation = False
        Me.cmbVchtype.TabIndex = 1
        '
        'BtnAllShow
        '
        Me.BtnAllShow.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnAllShow.AutoSize = True
        Me.BtnAllShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAllShow.FlatAppearance.BorderSize = 0
        Me.BtnAllShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAllShow.Image = My.Resources.Resources.search21
        Me.BtnAllShow.Location = New System.Drawing.Point(676, 51)
        Me.BtnAllShow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnAllShow.Name = "BtnAllShow"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.BtnAllShow, 2)
        Me.BtnAllShow.Size = New System.Drawing.Size(94, 59)
        Me.BtnAllShow.TabIndex = 5
        Me.BtnAllShow.TabStop = True
        Me.BtnAllShow.UseVisualStyleBackColor = True
        '
        'btnOKHold
        '
        Me.btnOKHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOKHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOKHold.Image = My.Resources.Resources.enter
        Me.btnOKHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOKHold.Location = New System.Drawing.Point(582, 507)
        Me.btnOKHold.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOKHold.Name = "btnOKHold"
        Me.btnOKHold.Size = New System.Drawing.Size(88, 50)
        Me.btnOKHold.TabIndex = 7
        Me.btnOKHold.Text = "Convert"
        Me.btnOKHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOKHold.UseVisualStyleBackColor = True
        '
        'BtnCloseHold
        '
        Me.BtnCloseHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCloseHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCloseHold.Image = My.Resources.Resources.close
        Me.BtnCloseHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCloseHold.Location = New System.Drawing.Point(676, 507)
        Me.BtnCloseHold.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BtnCloseHold.Name = "BtnCloseHold"
        Me.BtnCloseHold.Size = New System.Drawing.Size(94, 50)
        Me.BtnCloseHold.TabIndex = 8
        Me.BtnCloseHold.Text = "Close"
        Me.BtnCloseHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCloseHold.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnNotesProcessing, 0, 2)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnOrder, 0, 3)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnQuotation, 0, 4)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btntransform, 0, 5)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnCancelledShow, 0, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnholdshow, 0, 0)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 51)
        Me.TableLayoutPanelDCS6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 7
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.TableLayoutPanelDCS6, 5)
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(144, 506)
        Me.TableLayoutPanelDCS6.TabIndex = 9
        '
        'btnNotesProcessing
        '
        Me.btnNotesProcessing.AutoSize = True
        Me.btnNotesProcessing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNotesProcessing.Image = My.Resources.Resources.delivarynote4545
        Me.btnNotesProcessing.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNotesProcessing.Location = New System.Drawing.Point(3, 164)
        Me.btnNotesProcessing.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnNotesProcessing.Name = "btnNotesProcessing"
        Me.btnNotesProcessing.Size = New System.Drawing.Size(138, 77)
        Me.btnNotesProcessing.TabIndex = 0
        Me.btnNotesProcessing.Text = "Note"
        Me.btnNotesProcessing.UseVisualStyleBackColor = True
        '
        'btnOrder
        '
        Me.btnOrder.AutoSize = True
        Me.btnOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOrder.Image = My.Resources.Resources.order4545
        Me.btnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrder.Location = New System.Drawing.Point(3, 245)
        Me.btnOrder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(138, 77)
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
        Me.btnQuotation.Location = New System.Drawing.Point(3, 326)
        Me.btnQuotation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnQuotation.Name = "btnQuotation"
        Me.btnQuotation.Size = New System.Drawing.Size(138, 77)
        Me.btnQuotation.TabIndex = 2
        Me.btnQuotation.Text = "Quotation"
        Me.btnQuotation.UseVisualStyleBackColor = True
        '
        'btntransform
        '
        Me.btntransform.AutoSize = True
        Me.btntransform.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btntransform.Image = My.Resources.Resources.transfer_NW
        Me.btntransform.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btntransform.Location = New System.Drawing.Point(3, 407)
        Me.btntransform.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btntransform.Name = "btntransform"
        Me.btntransform.Size = New System.Drawing.Size(138, 77)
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
        Me.btnCancelledShow.Location = New System.Drawing.Point(3, 83)
        Me.btnCancelledShow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancelledShow.Name = "btnCancelledShow"
        Me.btnCancelledShow.Size = New System.Drawing.Size(138, 77)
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
        Me.btnholdshow.Location = New System.Drawing.Point(3, 2)
        Me.btnholdshow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnholdshow.Name = "btnholdshow"
        Me.btnholdshow.Size = New System.Drawing.Size(138, 77)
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
        Me.txtSearchVchNo.Location = New System.Drawing.Point(153, 82)
        Me.txtSearchVchNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSearchVchNo.Name = "txtSearchVchNo"
        Me.txtSearchVchNo.Size = New System.Drawing.Size(327, cCCompCessQty)
        Me.txtSearchVchNo.StrictItemSelect = False
        Me.txtSearchVchNo.SuppressNavigation = False
        Me.txtSearchVchNo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.Label2, 5)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(767, cNetAmount)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Advanced Features"
        '
        'DGVBillSearch
        '
        Me.DGVBillSearch.AllowUserToAddRows = False
        Me.DGVBillSearch.AllowUserToDeleteRows = False
        Me.DGVBillSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.DGVBillSearch, 4)
        Me.DGVBillSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBillSearch.Location = New System.Drawing.Point(153, 114)
        Me.DGVBillSearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DGVBillSearch.Name = "DGVBillSearch"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.DGVBillSearch, 2)
        Me.DGVBillSearch.Size = New System.Drawing.Size(617, 389)
        Me.DGVBillSearch.TabIndex = 12
        '
        'lblSelectedVChIDS
        '
        Me.lblSelectedVChIDS.AutoSize = True
        Me.lblSelectedVChIDS.DisableRightButtonSwap = False
        Me.lblSelectedVChIDS.Location = New System.Drawing.Point(486, cNetAmount)
        Me.lblSelectedVChIDS.Name = "lblSelectedVChIDS"
        Me.lblSelectedVChIDS.SecondaryText = Nothing
        Me.lblSelectedVChIDS.Size = New System.Drawing.Size(18, cCGST)
        Me.lblSelectedVChIDS.TabIndex = 11
        Me.lblSelectedVChIDS.Text = ".."
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(486, 82)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(90, cNonTaxable)
        Me.dtpFromDate.TabIndex = 13
        '
        'dtptodate
        '
        Me.dtptodate.CustomFormat = "dd-MMM-yyyy"
        Me.dtptodate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtptodate.FocusBackColor = System.Drawing.Color.White
        Me.dtptodate.FocusForeColor = System.Drawing.Color.Black
        Me.dtptodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptodate.Location = New System.Drawing.Point(582, 82)
        Me.dtptodate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtptodate.Name = "dtptodate"
        Me.dtptodate.Size = New System.Drawing.Size(88, cNonTaxable)
        Me.dtptodate.TabIndex = 14
        Me.dtptodate.Value = New Date(2018, 10, cCCessPer, 0, 0, 0, 0)
        Me.dtptodate.ValueFormatted = New Date(2018, 10, cCCessPer, 0, 0, 0, 0)
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 2
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS7, 2)
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtOrderDetails, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtDeliveryNoteDetails, 0, 0)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(153, 507)
        Me.TableLayoutPanelDCS7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 1
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(423, 50)
        Me.TableLayoutPanelDCS7.TabIndex = 15
        '
        'txtOrderDetails
        '
        Me.txtOrderDetails.Datatype = Global.DCSCustomControls.TextBoxDCS.mDatatype.TypeNumeric
        Me.txtOrderDetails.DecimalPlaces = 0
        Me.txtOrderDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOrderDetails.FocusBackColor = System.Drawing.Color.White
        Me.txtOrderDetails.FocusForeColor = System.Drawing.Color.Black
        Me.txtOrderDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOrderDetails.ForeColor = System.Drawing.Color.Silver
        Me.txtOrderDetails.InlineText = "Order or Quotation Details"
        Me.txtOrderDetails.IsNegativeAllowed = False
        Me.txtOrderDetails.Location = New System.Drawing.Point(214, 2)
        Me.txtOrderDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtOrderDetails.MaxLines = 0.0R
        Me.txtOrderDetails.MaxValue = 0.0R
        Me.txtOrderDetails.MinValue = 0.0R
        Me.txtOrderDetails.Multiline = True
        Me.txtOrderDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrderDetails.Name = "txtOrderDetails"
        Me.txtOrderDetails.ShowSearchButton = False
        Me.txtOrderDetails.Size = New System.Drawing.Size(206, CMaxRate)
        Me.txtOrderDetails.SuppressNavigation = False
        Me.txtOrderDetails.TabIndex = 1
        Me.txtOrderDetails.TextFormat = Global.DCSCustomControls.TextBoxDCS.mTextFormat.Alphanumeric
        '
        'txtDeliveryNoteDetails
        '
        Me.txtDeliveryNoteDetails.Datatype = Global.DCSCustomControls.TextBoxDCS.mDatatype.TypeNumeric
        Me.txtDeliveryNoteDetails.DecimalPlaces = 0
        Me.txtDeliveryNoteDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeliveryNoteDetails.FocusBackColor = System.Drawing.Color.White
        Me.txtDeliveryNoteDetails.FocusForeColor = System.Drawing.Color.Black
        Me.txtDeliveryNoteDetails.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDeliveryNoteDetails.ForeColor = System.Drawing.Color.Silver
        Me.txtDeliveryNoteDetails.InlineText = "Delivery Note details"
        Me.txtDeliveryNoteDetails.IsNegativeAllowed = False
        Me.txtDeliveryNoteDetails.Location = New System.Drawing.Point(3, 2)
        Me.txtDeliveryNoteDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDeliveryNoteDetails.MaxLines = 0.0R
        Me.txtDeliveryNoteDetails.MaxValue = 0.0R
        Me.txtDeliveryNoteDetails.MinValue = 0.0R
        Me.txtDeliveryNoteDetails.Multiline = True
        Me.txtDeliveryNoteDetails.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeliveryNoteDetails.Name = "txtDeliveryNoteDetails"
        Me.txtDeliveryNoteDetails.ShowSearchButton = False
        Me.txtDeliveryNoteDetails.Size = New System.Drawing.Size(205, CMaxRate)
        Me.txtDeliveryNoteDetails.SuppressNavigation = False
        Me.txtDeliveryNoteDetails.TabIndex = 0
        Me.txtDeliveryNoteDetails.TextFormat = Global.DCSCustomControls.TextBoxDCS.mTextFormat.Alphanumeric
        '
        'dgvAccounts
        '
        Me.dgvAccounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccounts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DESC, Me.TaxPer, Me.Amount, Me.DrLID, Me.DrLedger, Me.CrLID, Me.CrLedger})
        Me.panelAccounts.SetColumnSpan(Me.dgvAccounts, 2)
        Me.dgvAccounts.Location = New System.Drawing.Point(3, cQtyBeforeOffer)
        Me.dgvAccounts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvAccounts.Name = "dgvAccounts"
        Me.dgvAccounts.Size = New System.Drawing.Size(483, 222)
        Me.dgvAccounts.TabIndex = 10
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
        'btnAccounts
        '
        Me.btnAccounts.Location = New System.Drawing.Point(3, 2)
        Me.btnAccounts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnAccounts.Name = "btnAccounts"
        Me.btnAccounts.Size = New System.Drawing.Size(98, cFloodCessAmt)
        Me.btnAccounts.TabIndex = 11
        Me.btnAccounts.Text = "btnAccounts"
        Me.btnAccounts.UseVisualStyleBackColor = True
        '
        'panelAccounts
        '
        Me.panelAccounts.ColumnCount = 2
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelAccounts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelAccounts.Controls.Add(Me.btnAccounts, 0, 0)
        Me.panelAccounts.Controls.Add(Me.dgvAccounts, 0, 1)
        Me.panelAccounts.Location = New System.Drawing.Point(280, 0)
        Me.panelAccounts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelAccounts.Name = "panelAccounts"
        Me.panelAccounts.RowCount = 2
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.24164!))
        Me.panelAccounts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.75836!))
        Me.panelAccounts.Size = New System.Drawing.Size(490, 270)
        Me.panelAccounts.TabIndex = 8
        '
        'panelProfit
        '
        Me.panelProfit.Controls.Add(Me.TableLayoutPanelDCS9)
        Me.panelProfit.Location = New System.Drawing.Point(82, 57)
        Me.panelProfit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelProfit.Name = "panelProfit"
        Me.panelProfit.Size = New System.Drawing.Size(580, 228)
        Me.panelProfit.TabIndex = 9
        Me.panelProfit.Visible = False
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.ColumnCount = 1
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.lblItemratesCaption, 0, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.tabRates, 0, 1)
        Me.TableLayoutPanelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 2
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.08772!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 89.91228!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(580, 228)
        Me.TableLayoutPanelDCS9.TabIndex = 1
        '
        'lblItemratesCaption
        '
        Me.lblItemratesCaption.AutoSize = True
        Me.lblItemratesCaption.BackColor = System.Drawing.Color.Black
        Me.lblItemratesCaption.DisableRightButtonSwap = False
        Me.lblItemratesCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemratesCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemratesCaption.ForeColor = System.Drawing.Color.White
        Me.lblItemratesCaption.Location = New System.Drawing.Point(3, 0)
        Me.lblItemratesCaption.Name = "lblItemratesCaption"
        Me.lblItemratesCaption.SecondaryText = Nothing
        Me.lblItemratesCaption.Size = New System.Drawing.Size(574, cCGST)
        Me.lblItemratesCaption.TabIndex = 1
        Me.lblItemratesCaption.Text = "Profit Menu "
        '
        'tabRates
        '
        Me.tabRates.Controls.Add(Me.Profit)
        Me.tabRates.Controls.Add(Me.Rates)
        Me.tabRates.Controls.Add(Me.BillProfit)
        Me.tabRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabRates.Location = New System.Drawing.Point(3, cItemID)
        Me.tabRates.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabRates.Name = "tabRates"
        Me.tabRates.SelectedIndex = 0
        Me.tabRates.Size = New System.Drawing.Size(574, 201)
        Me.tabRates.TabIndex = 0
        '
        'Profit
        '
        Me.Profit.Controls.Add(Me.tlpItemProfit)
        Me.Profit.Location = New System.Drawing.Point(4, cCCessPer)
        Me.Profit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Profit.Name = "Profit"
        Me.Profit.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Profit.Size = New System.Drawing.Size(566, 167)
        Me.Profit.TabIndex = 0
        Me.Profit.Text = "Item Profit [F11]"
        Me.Profit.UseVisualStyleBackColor = True
        '
        'tlpItemProfit
        '
        Me.tlpItemProfit.ColumnCount = 4
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpItemProfit.Controls.Add(Me.txtprofitPercentage, 3, 1)
        Me.tlpItemProfit.Controls.Add(Me.txtprofitAmount, 2, 1)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS12, 3, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS11, 2, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS10, 1, 0)
        Me.tlpItemProfit.Controls.Add(Me.LabelDCS4, 0, 0)
        Me.tlpItemProfit.Controls.Add(Me.txtItemCostValue, 0, 1)
        Me.tlpItemProfit.Controls.Add(Me.txtItemSaleValue, 1, 1)
        Me.tlpItemProfit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpItemProfit.Location = New System.Drawing.Point(3, 2)
        Me.tlpItemProfit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlpItemProfit.Name = "tlpItemProfit"
        Me.tlpItemProfit.RowCount = 4
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpItemProfit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpItemProfit.Size = New System.Drawing.Size(560, 163)
        Me.tlpItemProfit.TabIndex = 0
        '
        'txtprofitPercentage
        '
        Me.txtprofitPercentage.AutoSize = True
        Me.txtprofitPercentage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitPercentage.DisableRightButtonSwap = False
        Me.txtprofitPercentage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitPercentage.Location = New System.Drawing.Point(423, cPrate)
        Me.txtprofitPercentage.Name = "txtprofitPercentage"
        Me.txtprofitPercentage.SecondaryText = Nothing
        Me.txtprofitPercentage.Size = New System.Drawing.Size(134, 18)
        Me.txtprofitPercentage.TabIndex = 7
        Me.txtprofitPercentage.Text = "00"
        Me.txtprofitPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtprofitAmount
        '
        Me.txtprofitAmount.AutoSize = True
        Me.txtprofitAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprofitAmount.DisableRightButtonSwap = False
        Me.txtprofitAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtprofitAmount.Location = New System.Drawing.Point(283, cPrate)
        Me.txtprofitAmount.Name = "txtprofitAmount"
        Me.txtprofitAmount.SecondaryText = Nothing
        Me.txtprofitAmount.Size = New System.Drawing.Size(134, 18)
        Me.txtprofitAmount.TabIndex = 6
        Me.txtprofitAmount.Text = "00"
        Me.txtprofitAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS12.Location = New System.Drawing.Point(423, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(134, cPrate)
        Me.LabelDCS12.TabIndex = 3
        Me.LabelDCS12.Text = "Profit Percentage"
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Location = New System.Drawing.Point(283, 4)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(134, cCGST)
        Me.LabelDCS11.TabIndex = 2
        Me.LabelDCS11.Text = "Profit Amount"
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(143, 0)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(134, cPrate)
        Me.LabelDCS10.TabIndex = 1
        Me.LabelDCS10.Text = "Sale Rate (Without  Tax)"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(134, cPrate)
        Me.LabelDCS4.TabIndex = 0
        Me.LabelDCS4.Text = "Purchase Rate (Without  Tax)"
        '
        'txtItemCostValue
        '
        Me.txtItemCostValue.AutoSize = True
        Me.txtItemCostValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCostValue.DisableRightButtonSwap = False
        Me.txtItemCostValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemCostValue.Location = New System.Drawing.Point(3, cPrate)
        Me.txtItemCostValue.Name = "txtItemCostValue"
        Me.txtItemCostValue.SecondaryText = Nothing
        Me.txtItemCostValue.Size = New System.Drawing.Size(134, 18)
        Me.txtItemCostValue.TabIndex = 4
        Me.txtItemCostValue.Text = "00"
        Me.txtItemCostValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtItemSaleValue
        '
        Me.txtItemSaleValue.AutoSize = True
        Me.txtItemSaleValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemSaleValue.DisableRightButtonSwap = False
        Me.txtItemSaleValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemSaleValue.Location = New System.Drawing.Point(143, cPrate)
        Me.txtItemSaleValue.Name = "txtItemSaleValue"
        Me.txtItemSaleValue.SecondaryText = Nothing
        Me.txtItemSaleValue.Size = New System.Drawing.Size(134, 18)
        Me.txtItemSaleValue.TabIndex = 5
        Me.txtItemSaleValue.Text = "00"
        Me.txtItemSaleValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rates
        '
        Me.Rates.Controls.Add(Me.tplRates)
        Me.Rates.Location = New System.Drawing.Point(4, cCCessPer)
        Me.Rates.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Rates.Name = "Rates"
        Me.Rates.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Rates.Size = New System.Drawing.Size(566, 167)
        Me.Rates.TabIndex = 1
        Me.Rates.Text = "Rate History [F11]"
        Me.Rates.UseVisualStyleBackColor = True
        '
        'tplRates
        '
        Me.tplRates.ColumnCount = 2
        Me.tplRates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplRates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplRates.Controls.Add(Me.dgvPreviousRates, 0, 1)
        Me.tplRates.Controls.Add(Me.LabelDCS18, 0, 0)
        Me.tplRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tplRates.Location = New System.Drawing.Point(3, 2)
        Me.tplRates.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tplRates.Name = "tplRates"
        Me.tplRates.RowCount = 2
        Me.tplRates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.97917!))
        Me.tplRates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.02084!))
        Me.tplRates.Size = New System.Drawing.Size(560, 163)
        Me.tplRates.TabIndex = 0
        '
        'dgvPreviousRates
        '
        Me.dgvPreviousRates.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvPreviousRates.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvPreviousRates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tplRates.SetColumnSpan(Me.dgvPreviousRates, 2)
        Me.dgvPreviousRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPreviousRates.Location = New System.Drawing.Point(3, 21)
        Me.dgvPreviousRates.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvPreviousRates.Name = "dgvPreviousRates"
        Me.dgvPreviousRates.Size = New System.Drawing.Size(554, 140)
        Me.dgvPreviousRates.TabIndex = 11
        '
        'LabelDCS18
        '
        Me.LabelDCS18.AutoSize = True
        Me.LabelDCS18.DisableRightButtonSwap = False
        Me.LabelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS18.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS18.Name = "LabelDCS18"
        Me.LabelDCS18.SecondaryText = Nothing
        Me.LabelDCS18.Size = New System.Drawing.Size(274, 19)
        Me.LabelDCS18.TabIndex = 10
        Me.LabelDCS18.Text = "Previous Item Rates"
        '
        'BillProfit
        '
        Me.BillProfit.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.BillProfit.Location = New System.Drawing.Point(4, cCCessPer)
        Me.BillProfit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BillProfit.Name = "BillProfit"
        Me.BillProfit.Size = New System.Drawing.Size(566, 167)
        Me.BillProfit.TabIndex = 2
        Me.BillProfit.Text = "Overall Bill Profit [F11]"
        Me.BillProfit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.dgvBillProfit, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS17, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.12121!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.87878!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(566, 167)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'dgvBillProfit
        '
        Me.dgvBillProfit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvBillProfit.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvBillProfit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBillProfit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Particulats, Me.Values})
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.dgvBillProfit, 2)
        Me.dgvBillProfit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBillProfit.Location = New System.Drawing.Point(3, 22)
        Me.dgvBillProfit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvBillProfit.Name = "dgvBillProfit"
        Me.dgvBillProfit.Size = New System.Drawing.Size(560, 143)
        Me.dgvBillProfit.TabIndex = 12
        '
        'Particulats
        '
        Me.Particulats.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Particulats.Frozen = True
        Me.Particulats.HeaderText = "Column1"
        Me.Particulats.Name = "Particulats"
        Me.Particulats.ReadOnly = True
        '
        'Values
        '
        Me.Values.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Values.Frozen = True
        Me.Values.HeaderText = "Values"
        Me.Values.Name = "Values"
        Me.Values.ReadOnly = True
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS17.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(277, 20)
        Me.LabelDCS17.TabIndex = 13
        Me.LabelDCS17.Text = "Bill Profit"
        '
        'PanelExtraDetails
        '
        Me.PanelExtraDetails.Controls.Add(Me.TableLayoutPanelDCS8)
        Me.PanelExtraDetails.Location = New System.Drawing.Point(150, 140)
        Me.PanelExtraDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelExtraDetails.Name = "PanelExtraDetails"
        Me.PanelExtraDetails.Size = New System.Drawing.Size(541, 408)
        Me.PanelExtraDetails.TabIndex = 10
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 2
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtpartyAddress, 0, 2)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtDespatchDetail, 0, 4)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS14, 0, 5)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtDeliveryDetail, 0, 6)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS15, 0, 7)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.txtTermsofDelivery, 0, 8)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS16, 0, 0)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.btnCloseExtraBillDetails, 1, 9)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS13, 0, 3)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 10
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    End Sub

End Class
