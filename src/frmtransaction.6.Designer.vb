Partial Class frmtransaction
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtransaction))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(541, 408)
        Me.TableLayoutPanelDCS8.TabIndex = 0
        '
        'txtDespatchDetail
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtDespatchDetail, 2)
        Me.txtDespatchDetail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.stringtype
        Me.txtDespatchDetail.DecimalPlaces = 0
        Me.txtDespatchDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDespatchDetail.FocusBackColor = System.Drawing.Color.White
        Me.txtDespatchDetail.FocusForeColor = System.Drawing.Color.Black
        Me.txtDespatchDetail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDespatchDetail.ForeColor = System.Drawing.Color.Silver
        Me.txtDespatchDetail.InlineText = Nothing
        Me.txtDespatchDetail.IsNegativeAllowed = False
        Me.txtDespatchDetail.Location = New System.Drawing.Point(3, 124)
        Me.txtDespatchDetail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDespatchDetail.MaxLines = 0R
        Me.txtDespatchDetail.MaxValue = 0R
        Me.txtDespatchDetail.MinValue = 0R
        Me.txtDespatchDetail.Multiline = True
        Me.txtDespatchDetail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDespatchDetail.Name = "txtDespatchDetail"
        Me.txtDespatchDetail.ShowSearchButton = False
        Me.txtDespatchDetail.Size = New System.Drawing.Size(535, 64)
        Me.txtDespatchDetail.SuppressNavigation = False
        Me.txtDespatchDetail.TabIndex = 1
        Me.txtDespatchDetail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StringFormat
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS14.Location = New System.Drawing.Point(3, 190)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(264, 20)
        Me.LabelDCS14.TabIndex = 0
        Me.LabelDCS14.Text = "Delivery Detail"
        '
        'txtDeliveryDetail
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtDeliveryDetail, 2)
        Me.txtDeliveryDetail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.stringtype
        Me.txtDeliveryDetail.DecimalPlaces = 0
        Me.txtDeliveryDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeliveryDetail.FocusBackColor = System.Drawing.Color.White
        Me.txtDeliveryDetail.FocusForeColor = System.Drawing.Color.Black
        Me.txtDeliveryDetail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDeliveryDetail.ForeColor = System.Drawing.Color.Silver
        Me.txtDeliveryDetail.InlineText = Nothing
        Me.txtDeliveryDetail.IsNegativeAllowed = False
        Me.txtDeliveryDetail.Location = New System.Drawing.Point(3, 212)
        Me.txtDeliveryDetail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtDeliveryDetail.MaxLines = 0R
        Me.txtDeliveryDetail.MaxValue = 0R
        Me.txtDeliveryDetail.MinValue = 0R
        Me.txtDeliveryDetail.Multiline = True
        Me.txtDeliveryDetail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeliveryDetail.Name = "txtDeliveryDetail"
        Me.txtDeliveryDetail.ShowSearchButton = False
        Me.txtDeliveryDetail.Size = New System.Drawing.Size(535, 64)
        Me.txtDeliveryDetail.SuppressNavigation = False
        Me.txtDeliveryDetail.TabIndex = 2
        Me.txtDeliveryDetail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StringFormat
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS15.Location = New System.Drawing.Point(3, 278)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(264, 20)
        Me.LabelDCS15.TabIndex = 3
        Me.LabelDCS15.Text = "Terms Of delivery"
        '
        'txtTermsofDelivery
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.txtTermsofDelivery, 2)
        Me.txtTermsofDelivery.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.stringtype
        Me.txtTermsofDelivery.DecimalPlaces = 0
        Me.txtTermsofDelivery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTermsofDelivery.FocusBackColor = System.Drawing.Color.White
        Me.txtTermsofDelivery.FocusForeColor = System.Drawing.Color.Black
        Me.txtTermsofDelivery.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTermsofDelivery.ForeColor = System.Drawing.Color.Silver
        Me.txtTermsofDelivery.InlineText = Nothing
        Me.txtTermsofDelivery.IsNegativeAllowed = False
        Me.txtTermsofDelivery.Location = New System.Drawing.Point(3, 300)
        Me.txtTermsofDelivery.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtTermsofDelivery.MaxLines = 0R
        Me.txtTermsofDelivery.MaxValue = 0R
        Me.txtTermsofDelivery.MinValue = 0R
        Me.txtTermsofDelivery.Multiline = True
        Me.txtTermsofDelivery.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTermsofDelivery.Name = "txtTermsofDelivery"
        Me.txtTermsofDelivery.ShowSearchButton = False
        Me.txtTermsofDelivery.Size = New System.Drawing.Size(535, 64)
        Me.txtTermsofDelivery.SuppressNavigation = False
        Me.txtTermsofDelivery.TabIndex = 4
        Me.txtTermsofDelivery.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StringFormat
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.LabelDCS16, 2)
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS16.ForeColor = System.Drawing.Color.White
        Me.LabelDCS16.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(535, 20)
        Me.LabelDCS16.TabIndex = 5
        Me.LabelDCS16.Text = "Extra Bill Details"
        '
        'btnCloseExtraBillDetails
        '
        Me.btnCloseExtraBillDetails.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCloseExtraBillDetails.FlatAppearance.BorderSize = 0
        Me.btnCloseExtraBillDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseExtraBillDetails.Location = New System.Drawing.Point(444, 368)
        Me.btnCloseExtraBillDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCloseExtraBillDetails.Name = "btnCloseExtraBillDetails"
        Me.btnCloseExtraBillDetails.Size = New System.Drawing.Size(94, cStrOfferDetails)
        Me.btnCloseExtraBillDetails.TabIndex = 6
        Me.btnCloseExtraBillDetails.Text = "Close"
        Me.btnCloseExtraBillDetails.UseVisualStyleBackColor = True
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 108)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(264, 14)
        Me.LabelDCS13.TabIndex = 0
        Me.LabelDCS13.Text = "Despatch Detail"
        '
        'panelExtraCharges
        '
        Me.panelExtraCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelExtraCharges.Controls.Add(Me.TableLayoutPanelDCS10)
        Me.panelExtraCharges.Location = New System.Drawing.Point(136, 0)
        Me.panelExtraCharges.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelExtraCharges.Name = "panelExtraCharges"
        Me.panelExtraCharges.Size = New System.Drawing.Size(642, 221)
        Me.panelExtraCharges.TabIndex = 11
        Me.panelExtraCharges.Visible = False
        '
        'TableLayoutPanelDCS10
        '
        Me.TableLayoutPanelDCS10.ColumnCount = 5
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS20, 0, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS21, 1, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS22, 2, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS23, 3, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtCostAllocation, 3, 3)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.lblEcCharges, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.dgvExtraCharges, 0, 1)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtECtaxable, 0, 3)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtECtax, 1, 3)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtECtotal, 2, 3)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.Button1, 4, 2)
        Me.TableLayoutPanelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS10.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS10.Name = "TableLayoutPanelDCS10"
        Me.TableLayoutPanelDCS10.RowCount = 5
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.43575!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.56425!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanelDCS10.Size = New System.Drawing.Size(640, 219)
        Me.TableLayoutPanelDCS10.TabIndex = 0
        '
        'LabelDCS20
        '
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS20.Location = New System.Drawing.Point(3, 163)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
        Me.LabelDCS20.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS20.TabIndex = 0
        Me.LabelDCS20.Text = "TaxableAmount"
        '
        'LabelDCS21
        '
        Me.LabelDCS21.AutoSize = True
        Me.LabelDCS21.DisableRightButtonSwap = False
        Me.LabelDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS21.Location = New System.Drawing.Point(131, 163)
        Me.LabelDCS21.Name = "LabelDCS21"
        Me.LabelDCS21.SecondaryText = Nothing
        Me.LabelDCS21.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS21.TabIndex = 1
        Me.LabelDCS21.Text = "TaxAmount"
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS22.Location = New System.Drawing.Point(259, 163)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS22.TabIndex = 2
        Me.LabelDCS22.Text = "Total"
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS23.Location = New System.Drawing.Point(387, 163)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(122, 15)
        Me.LabelDCS23.TabIndex = 3
        Me.LabelDCS23.Text = "Cost Allocation"
        '
        'txtCostAllocation
        '
        Me.txtCostAllocation.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.stringtype
        Me.txtCostAllocation.DecimalPlaces = 0
        Me.txtCostAllocation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCostAllocation.FocusBackColor = System.Drawing.Color.White
        Me.txtCostAllocation.FocusForeColor = System.Drawing.Color.Black
        Me.txtCostAllocation.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCostAllocation.ForeColor = System.Drawing.Color.Silver
        Me.txtCostAllocation.InlineText = Nothing
        Me.txtCostAllocation.IsNegativeAllowed = False
        Me.txtCostAllocation.Location = New System.Drawing.Point(387, 180)
        Me.txtCostAllocation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtCostAllocation.MaxLines = 0R
        Me.txtCostAllocation.MaxValue = 0R
        Me.txtCostAllocation.MinValue = 0R
        Me.txtCostAllocation.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCostAllocation.Name = "txtCostAllocation"
        Me.txtCostAllocation.ShowSearchButton = False
        Me.txtCostAllocation.Size = New System.Drawing.Size(122, cCCessPer)
        Me.txtCostAllocation.SuppressNavigation = False
        Me.txtCostAllocation.TabIndex = 9
        Me.txtCostAllocation.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StringFormat
        '
        'lblEcCharges
        '
        Me.lblEcCharges.AutoSize = True
        Me.TableLayoutPanelDCS10.SetColumnSpan(Me.lblEcCharges, 5)
        Me.lblEcCharges.DisableRightButtonSwap = False
        Me.lblEcCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEcCharges.Location = New System.Drawing.Point(3, 0)
        Me.lblEcCharges.Name = "lblEcCharges"
        Me.lblEcCharges.SecondaryText = Nothing
        Me.lblEcCharges.Size = New System.Drawing.Size(634, cCCessPer)
        Me.lblEcCharges.TabIndex = 10
        Me.lblEcCharges.Text = "Extra Charges"
        '
        'dgvExtraCharges
        '
        Me.dgvExtraCharges.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS10.SetColumnSpan(Me.dgvExtraCharges, 5)
        Me.dgvExtraCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExtraCharges.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvExtraCharges.Location = New System.Drawing.Point(3, cFloodCessPer)
        Me.dgvExtraCharges.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvExtraCharges.Name = "dgvExtraCharges"
        Me.dgvExtraCharges.Size = New System.Drawing.Size(634, 129)
        Me.dgvExtraCharges.TabIndex = 11
        '
        'txtECtaxable
        '
        Me.txtECtaxable.AutoSize = True
        Me.txtECtaxable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtECtaxable.DisableRightButtonSwap = False
        Me.txtECtaxable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtECtaxable.Location = New System.Drawing.Point(3, 178)
        Me.txtECtaxable.Name = "txtECtaxable"
        Me.txtECtaxable.SecondaryText = Nothing
        Me.txtECtaxable.Size = New System.Drawing.Size(122, cFloodCessPer)
        Me.txtECtaxable.TabIndex = 12
        Me.txtECtaxable.Text = "000"
        Me.txtECtaxable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtECtax
        '
        Me.txtECtax.AutoSize = True
        Me.txtECtax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtECtax.DisableRightButtonSwap = False
        Me.txtECtax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtECtax.Location = New System.Drawing.Point(131, 178)
        Me.txtECtax.Name = "txtECtax"
        Me.txtECtax.SecondaryText = Nothing
        Me.txtECtax.Size = New System.Drawing.Size(122, cFloodCessPer)
        Me.txtECtax.TabIndex = 13
        Me.txtECtax.Text = "000"
        Me.txtECtax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtECtotal
        '
        Me.txtECtotal.AutoSize = True
        Me.txtECtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtECtotal.DisableRightButtonSwap = False
        Me.txtECtotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtECtotal.Location = New System.Drawing.Point(259, 178)
        Me.txtECtotal.Name = "txtECtotal"
        Me.txtECtotal.SecondaryText = Nothing
        Me.txtECtotal.Size = New System.Drawing.Size(122, cFloodCessPer)
        Me.txtECtotal.TabIndex = 14
        Me.txtECtotal.Text = "000"
        Me.txtECtotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(515, 165)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.TableLayoutPanelDCS10.SetRowSpan(Me.Button1, 2)
        Me.Button1.Size = New System.Drawing.Size(122, cQtyBeforeOffer)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Windowframe
        '
        Me.Windowframe.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Windowframe.ColumnCount = 3
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Windowframe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.Windowframe.Controls.Add(Me.tlpmaintable, 1, 1)
        Me.Windowframe.Controls.Add(Me.panelFrame, 1, 0)
        Me.Windowframe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Windowframe.Location = New System.Drawing.Point(0, 0)
        Me.Windowframe.Name = "Windowframe"
        Me.Windowframe.RowCount = 3
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Windowframe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.Windowframe.Size = New System.Drawing.Size(1031, 603)
        Me.Windowframe.TabIndex = 0
        '
        'panelFrame
        '
        Me.panelFrame.BackColor = System.Drawing.Color.PaleTurquoise
        Me.panelFrame.ColumnCount = 6
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 532.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.panelFrame.Controls.Add(Me.headingPanel, 4, 0)
        Me.panelFrame.Controls.Add(Me.mecaption, 3, 0)
        Me.panelFrame.Controls.Add(Me.WindowClose, 5, 0)
        Me.panelFrame.Controls.Add(Me.btnNext, 2, 0)
        Me.panelFrame.Controls.Add(Me.btnSearch, 1, 0)
        Me.panelFrame.Controls.Add(Me.btnPrevious, 0, 0)
        Me.panelFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFrame.Location = New System.Drawing.Point(2, 0)
        Me.panelFrame.Margin = New System.Windows.Forms.Padding(0)
        Me.panelFrame.Name = "panelFrame"
        Me.panelFrame.RowCount = 1
        Me.panelFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelFrame.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.panelFrame.Size = New System.Drawing.Size(1027, cNonTaxable)
        Me.panelFrame.TabIndex = 2
        '
        'headingPanel
        '
        Me.headingPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(CSrate1, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.headingPanel.Controls.Add(Me.btnsettings)
        Me.headingPanel.Controls.Add(Me.btnRefresh)
        Me.headingPanel.Controls.Add(Me.btnCancel)
        Me.headingPanel.Controls.Add(Me.btnDelete)
        Me.headingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headingPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.headingPanel.Location = New System.Drawing.Point(652, 0)
        Me.headingPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.headingPanel.Name = "headingPanel"
        Me.headingPanel.Size = New System.Drawing.Size(335, cNonTaxable)
        Me.headingPanel.TabIndex = 0
        '
        'btnsettings
        '
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = CType(resources.GetObject("btnsettings.Image"), System.Drawing.Image)
        Me.btnsettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsettings.Location = New System.Drawing.Point(248, 3)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(84, cRateinclusive)
        Me.btnsettings.TabIndex = 2
        Me.btnsettings.TabStop = False
        Me.btnsettings.Text = "Settings"
        Me.btnsettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = My.Resources.Resources.refresh_NW
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(160, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(82, cRateinclusive)
        Me.btnRefresh.TabIndex = 17
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = My.Resources.Resources.cancel_NW
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(84, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, cRateinclusive)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.delete_NW
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(8, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(70, cRateinclusive)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'mecaption
        '
        Me.mecaption.AutoSize = True
        Me.mecaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mecaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mecaption.Location = New System.Drawing.Point(123, 0)
        Me.mecaption.Name = "mecaption"
        Me.mecaption.Size = New System.Drawing.Size(526, cNonTaxable)
        Me.mecaption.TabIndex = 1
        Me.mecaption.Text = "Caption"
        Me.mecaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WindowClose
        '
        Me.WindowClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowClose.FlatAppearance.BorderSize = 0
        Me.WindowClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WindowClose.Image = CType(resources.GetObject("WindowClose.Image"), System.Drawing.Image)
        Me.WindowClose.Location = New System.Drawing.Point(990, 3)
        Me.WindowClose.Name = "WindowClose"
        Me.WindowClose.Size = New System.Drawing.Size(cStockMRP, cCGST)
        Me.WindowClose.TabIndex = 1
        Me.WindowClose.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(83, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(cCCessPer, cCGST)
        Me.btnNext.TabIndex = 7
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(cQtyBeforeOffer, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(cCCessPer, cCGST)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(3, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(cCCessPer, cCGST)
        Me.btnPrevious.TabIndex = 8
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnConvert, 2)
        Me.btnConvert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConvert.FlatAppearance.BorderSize = 0
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Image = My.Resources.Resources.transfer_NW
        Me.btnConvert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConvert.Location = New System.Drawing.Point(3, 306)
        Me.btnConvert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnConvert.TabIndex = 13
        Me.btnConvert.TabStop = False
        Me.btnConvert.Text = "Convert / Process"
        Me.btnConvert.UseVisualStyleBackColor = False
        '
        'btnShrink
        '
        Me.btnShrink.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnShrink, 2)
        Me.btnShrink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShrink.FlatAppearance.BorderSize = 0
        Me.btnShrink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShrink.Image = My.Resources.Resources.window_NW
        Me.btnShrink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShrink.Location = New System.Drawing.Point(3, 496)
        Me.btnShrink.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnShrink.Name = "btnShrink"
        Me.btnShrink.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnShrink.TabIndex = 19
        Me.btnShrink.TabStop = False
        Me.btnShrink.Text = "Expand / Shrink Top Pane"
        Me.btnShrink.UseVisualStyleBackColor = False
        '
        'btnOrderAssist
        '
        Me.btnOrderAssist.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnOrderAssist, 2)
        Me.btnOrderAssist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOrderAssist.FlatAppearance.BorderSize = 0
        Me.btnOrderAssist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrderAssist.Image = My.Resources.Resources.extracharge_NW
        Me.btnOrderAssist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrderAssist.Location = New System.Drawing.Point(3, 268)
        Me.btnOrderAssist.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOrderAssist.Name = "btnOrderAssist"
        Me.btnOrderAssist.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnOrderAssist.TabIndex = 22
        Me.btnOrderAssist.Text = "Order Assitant"
        Me.btnOrderAssist.UseVisualStyleBackColor = False
        '
        'PanelSettings
        '
        Me.PanelSettings.AutoScroll = True
        Me.PanelSettings.ColumnCount = 2
        Me.PanelSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.18033!))
        Me.PanelSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.81967!))
        Me.PanelSettings.Controls.Add(Me.btnImportSignedJSON, 1, 19)
        Me.PanelSettings.Controls.Add(Me.btnEInvoiceJSON, 1, 18)
        Me.PanelSettings.Controls.Add(Me.btnShrinkItem, 0, 14)
        Me.PanelSettings.Controls.Add(Me.btnLandingCost, 0, 6)
        Me.PanelSettings.Controls.Add(Me.Button2, 0, 17)
        Me.PanelSettings.Controls.Add(Me.btnVchtype, 0, 1)
        Me.PanelSettings.Controls.Add(Me.LabelDCS26, 0, 0)
        Me.PanelSettings.Controls.Add(Me.btnpanelSettingcClose, 1, 0)
        Me.PanelSettings.Controls.Add(Me.btnSMS, 0, 9)
        Me.PanelSettings.Controls.Add(Me.btnEmail, 0, 10)
        Me.PanelSettings.Controls.Add(Me.btnWhatsApp, 0, 11)
        Me.PanelSettings.Controls.Add(Me.btngrid, 0, 12)
        Me.PanelSettings.Controls.Add(Me.btnExcel, 0, 15)
        Me.PanelSettings.Controls.Add(Me.btnShrink, 0, 13)
        Me.PanelSettings.Controls.Add(Me.btnOffer, 0, 16)
        Me.PanelSettings.Controls.Add(Me.btnConvert, 0, 8)
        Me.PanelSettings.Controls.Add(Me.btnOrderAssist, 0, 7)
        Me.PanelSettings.Controls.Add(Me.btnmyreport, 0, 5)
        Me.PanelSettings.Controls.Add(Me.btnExtra, 0, 4)
        Me.PanelSettings.Controls.Add(Me.btnEdit, 0, 3)
        Me.PanelSettings.Controls.Add(Me.btnPrintSettings, 0, 2)
        Me.PanelSettings.Controls.Add(Me.btnGenEwayBill, 0, 18)
        Me.PanelSettings.Controls.Add(Me.lblMRPValue, 0, 19)
        Me.PanelSettings.Controls.Add(Me.Button4, 1, 20)
        Me.PanelSettings.Controls.Add(Me.btneinvoice, 0, 20)
        Me.PanelSettings.Controls.Add(Me.ChkEnabledAutoUploadEinvoice, 1, 21)
        Me.PanelSettings.Location = New System.Drawing.Point(681, 200)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.RowCount = cNetAmount
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.PanelSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.PanelSettings.Size = New System.Drawing.Size(351, 490)
        Me.PanelSettings.TabIndex = 13
        '
        'btnImportSignedJSON
        '
        Me.btnImportSignedJSON.Location = New System.Drawing.Point(175, 725)
        Me.btnImportSignedJSON.Name = "btnImportSignedJSON"
        Me.btnImportSignedJSON.Size = New System.Drawing.Size(146, cFloodCessPer)
        Me.btnImportSignedJSON.TabIndex = cFreeBeforeOffer
        Me.btnImportSignedJSON.Text = "Import Signed JSON"
        Me.btnImportSignedJSON.UseVisualStyleBackColor = True
        '
        'btnEInvoiceJSON
        '
        Me.btnEInvoiceJSON.Location = New System.Drawing.Point(175, 687)
        Me.btnEInvoiceJSON.Name = "btnEInvoiceJSON"
        Me.btnEInvoiceJSON.Size = New System.Drawing.Size(146, cFloodCessPer)
        Me.btnEInvoiceJSON.TabIndex = cQtyBeforeOffer
        Me.btnEInvoiceJSON.Text = "E Invoice JSON"
        Me.btnEInvoiceJSON.UseVisualStyleBackColor = True
        '
        'btnShrinkItem
        '
        Me.btnShrinkItem.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnShrinkItem, 2)
        Me.btnShrinkItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShrinkItem.FlatAppearance.BorderSize = 0
        Me.btnShrinkItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShrinkItem.Image = My.Resources.Resources.window_NW
        Me.btnShrinkItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShrinkItem.Location = New System.Drawing.Point(3, 534)
        Me.btnShrinkItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnShrinkItem.Name = "btnShrinkItem"
        Me.btnShrinkItem.Size = New System.Drawing.Size(345, cStockMRP)
        Me.btnShrinkItem.TabIndex = COldItem
        Me.btnShrinkItem.TabStop = False
        Me.btnShrinkItem.Text = "Expand / Shrink Item Pane"
        Me.btnShrinkItem.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.Button2, 2)
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = My.Resources.Resources.offer_NW
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(3, 648)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(345, cStockMRP)
        Me.Button2.TabIndex = cNetAmount
        Me.Button2.TabStop = False
        Me.Button2.Text = "Show SecondScreen"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnVchtype
        '
        Me.btnVchtype.BackColor = System.Drawing.Color.Transparent
        Me.PanelSettings.SetColumnSpan(Me.btnVchtype, 2)
        Me.btnVchtype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVchtype.FlatAppearance.BorderSize = 0
        Me.btnVchtype.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub
End Class
