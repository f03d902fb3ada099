Partial Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'btn1 ... btn5 (columns of the totals grid, added by SetWindow: caption, value, field number, field name, formula)
        '
        Me.btn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn1.HeaderText = "Particulars"
        Me.btn1.Name = "btn1"
        Me.btn1.ReadOnly = True
        Me.btn2.HeaderText = "Value"
        Me.btn2.Name = "btn2"
        Me.btn2.ReadOnly = True
        Me.btn3.HeaderText = "FieldID"
        Me.btn3.Name = "btn3"
        Me.btn4.HeaderText = "FieldName"
        Me.btn4.Name = "btn4"
        Me.btn5.HeaderText = "Formula"
        Me.btn5.Name = "btn5"
        '
        'dgvCalculation
        '
        Me.tbpcalculation.SetRowSpan(Me.dgvCalculation, 2)
        Me.dgvCalculation.RowTemplate.Height = 24
        Me.dgvCalculation.Size = New System.Drawing.Size(159, 250)
        Me.dgvCalculation.TabIndex = 0
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'value
        '
        Me.value.HeaderText = "Value"
        Me.value.Name = "value"
        Me.value.ReadOnly = True
        '
        'dgvItemMaster
        '
        Me.dgvItemMaster.AllowUserToAddRows = False
        Me.dgvItemMaster.AllowUserToDeleteRows = False
        Me.dgvItemMaster.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgvItemMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItemMaster.ColumnHeadersVisible = False
        Me.dgvItemMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItemMaster.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvItemMaster.Location = New System.Drawing.Point(168, 5)
        Me.dgvItemMaster.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dgvItemMaster.MultiSelect = False
        Me.dgvItemMaster.Name = "dgvItemMaster"
        Me.dgvItemMaster.ReadOnly = True
        Me.dgvItemMaster.RowHeadersVisible = False
        Me.tbpcalculation.SetRowSpan(Me.dgvItemMaster, 2)
        Me.dgvItemMaster.RowTemplate.Height = 24
        Me.dgvItemMaster.Size = New System.Drawing.Size(108, 250)
        Me.dgvItemMaster.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label9.Location = New System.Drawing.Point(3, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(279, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Calculation"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalanceAfterReturn
        '
        Me.lblBalanceAfterReturn.BackColor = System.Drawing.Color.Black
        Me.lblBalanceAfterReturn.DisableRightButtonSwap = False
        Me.lblBalanceAfterReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalanceAfterReturn.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceAfterReturn.ForeColor = System.Drawing.Color.Yellow
        Me.lblBalanceAfterReturn.Location = New System.Drawing.Point(740, 499)
        Me.lblBalanceAfterReturn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblBalanceAfterReturn.Name = "lblBalanceAfterReturn"
        Me.lblBalanceAfterReturn.SecondaryText = Nothing
        Me.lblBalanceAfterReturn.Size = New System.Drawing.Size(285, 32)
        Me.lblBalanceAfterReturn.TabIndex = 6
        Me.lblBalanceAfterReturn.Text = "0.00"
        Me.lblBalanceAfterReturn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(737, 531)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(291, 48)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'btnPrint
        '
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPrint.Image = My.Resources.Resources.print21
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.Location = New System.Drawing.Point(59, 1)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(1)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(56, 46)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnPrint)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnHold)
        Me.FlowLayoutPanel3.Controls.Add(Me.BtnReset)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnClose)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(291, 48)
        Me.FlowLayoutPanel3.TabIndex = 0
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'btnClose
        '
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(233, 1)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 46)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'BtnReset
        '
        Me.BtnReset.FlatAppearance.BorderSize = 0
        Me.BtnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReset.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.BtnReset.Image = My.Resources.Resources.refresh_NW
        Me.BtnReset.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReset.Location = New System.Drawing.Point(175, 1)
        Me.BtnReset.Margin = New System.Windows.Forms.Padding(1)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(56, 46)
        Me.BtnReset.TabIndex = 3
        Me.BtnReset.TabStop = False
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'btnHold
        '
        Me.btnHold.FlatAppearance.BorderSize = 0
        Me.btnHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHold.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnHold.Image = My.Resources.Resources.hold21
        Me.btnHold.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHold.Location = New System.Drawing.Point(117, 1)
        Me.btnHold.Margin = New System.Windows.Forms.Padding(1)
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Size = New System.Drawing.Size(56, 46)
        Me.btnHold.TabIndex = 2
        Me.btnHold.TabStop = False
        Me.btnHold.Text = "Hold"
        Me.btnHold.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHold.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(1, 1)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 46)
        Me.btnSave.TabIndex = 0
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblPriceList
        '
        Me.lblPriceList.AutoSize = True
        Me.lblPriceList.DisableRightButtonSwap = False
        Me.lblPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPriceList.Location = New System.Drawing.Point(3, 200)
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.SecondaryText = Nothing
        Me.lblPriceList.Size = New System.Drawing.Size(206, 40)
        Me.lblPriceList.TabIndex = 11
        Me.lblPriceList.Text = "Price List"
        Me.lblPriceList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPriceList
        '
        Me.cmbPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriceList.FocusBackColor = System.Drawing.Color.White
        Me.cmbPriceList.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPriceList.FormattingEnabled = True
        Me.cmbPriceList.Location = New System.Drawing.Point(215, 205)
        Me.cmbPriceList.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbPriceList.Name = "cmbPriceList"
        Me.cmbPriceList.Size = New System.Drawing.Size(207, 29)
        Me.cmbPriceList.StrictItemSelect = False
        Me.cmbPriceList.SuppressNavigation = False
        Me.cmbPriceList.TabIndex = 12
        '
        'cmbStaff
        '
        Me.cmbStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaff.FocusBackColor = System.Drawing.Color.White
        Me.cmbStaff.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStaff.FormattingEnabled = True
        Me.cmbStaff.Location = New System.Drawing.Point(215, 245)
        Me.cmbStaff.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbStaff.Name = "cmbStaff"
        Me.cmbStaff.Size = New System.Drawing.Size(207, 29)
        Me.cmbStaff.StrictItemSelect = False
        Me.cmbStaff.SuppressNavigation = False
        Me.cmbStaff.TabIndex = 14
        '
        'lblStaff
        '
        Me.lblStaff.AutoSize = True
        Me.lblStaff.DisableRightButtonSwap = False
        Me.lblStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStaff.Location = New System.Drawing.Point(3, 240)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.SecondaryText = Nothing
        Me.lblStaff.Size = New System.Drawing.Size(206, 40)
        Me.lblStaff.TabIndex = 13
        Me.lblStaff.Text = "Staff"
        Me.lblStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.Color.Transparent
        Me.btnExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExcel.FlatAppearance.BorderSize = 0
        Me.btnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcel.Image = My.Resources.Resources.excel_NW
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(215, 122)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(207, 36)
        Me.btnExcel.TabIndex = 8
        Me.btnExcel.TabStop = False
        Me.btnExcel.Text = "Bills / Hold"
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'btnprintSettings
        '
        Me.btnprintSettings.BackColor = System.Drawing.Color.Transparent
        Me.btnprintSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnprintSettings.FlatAppearance.BorderSize = 0
        Me.btnprintSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnprintSettings.Image = My.Resources.Resources.print_setting_NW
        Me.btnprintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprintSettings.Location = New System.Drawing.Point(3, 122)
        Me.btnprintSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnprintSettings.Name = "btnprintSettings"
        Me.btnprintSettings.Size = New System.Drawing.Size(206, 36)
        Me.btnprintSettings.TabIndex = 7
        Me.btnprintSettings.TabStop = False
        Me.btnprintSettings.Text = "Print Settings"
        Me.btnprintSettings.UseVisualStyleBackColor = False
        '
        'btnMyreport
        '
        Me.btnMyreport.BackColor = System.Drawing.Color.Transparent
        Me.btnMyreport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMyreport.FlatAppearance.BorderSize = 0
        Me.btnMyreport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMyreport.Image = My.Resources.Resources.counter_NW
        Me.btnMyreport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMyreport.Location = New System.Drawing.Point(3, 162)
        Me.btnMyreport.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnMyreport.Name = "btnMyreport"
        Me.btnMyreport.Size = New System.Drawing.Size(206, 36)
        Me.btnMyreport.TabIndex = 9
        Me.btnMyreport.TabStop = False
        Me.btnMyreport.Text = "My Report"
        Me.btnMyreport.UseVisualStyleBackColor = False
        '
        'btnConvert
        '
        Me.btnConvert.BackColor = System.Drawing.Color.Transparent
        Me.btnConvert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConvert.FlatAppearance.BorderSize = 0
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConvert.Image = My.Resources.Resources.transfer_NW
        Me.btnConvert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConvert.Location = New System.Drawing.Point(215, 162)
        Me.btnConvert.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(207, 36)
        Me.btnConvert.TabIndex = 10
        Me.btnConvert.TabStop = False
        Me.btnConvert.Text = "Convert / Process"
        Me.btnConvert.UseVisualStyleBackColor = False
        '
        'btnReturn
        '
        Me.btnReturn.BackColor = System.Drawing.Color.Transparent
        Me.btnReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReturn.FlatAppearance.BorderSize = 0
        Me.btnReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturn.Image = My.Resources.Resources.sale_return
        Me.btnReturn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReturn.Location = New System.Drawing.Point(3, 82)
        Me.btnReturn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(206, 36)
        Me.btnReturn.TabIndex = 5
        Me.btnReturn.TabStop = False
        Me.btnReturn.Text = "Return"
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = My.Resources.Resources.refresh_NW
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(3, 42)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(206, 36)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh (F8)"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnsettings
        '
        Me.btnsettings.BackColor = System.Drawing.Color.Transparent
        Me.btnsettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = My.Resources.Resources.setting_NW
        Me.btnsettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsettings.Location = New System.Drawing.Point(215, 82)
        Me.btnsettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(207, 36)
        Me.btnsettings.TabIndex = 6
        Me.btnsettings.TabStop = False
        Me.btnsettings.Text = "Voucher Settings"
        Me.btnsettings.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = My.Resources.Resources.cancel_NW
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(215, 42)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(207, 36)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel Bill (F7)"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'panelpartyprofile
        '
        Me.panelpartyprofile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelpartyprofile.Controls.Add(Me.TableLayoutPanelDCS7)
        Me.panelpartyprofile.Location = New System.Drawing.Point(180, 60)
        Me.panelpartyprofile.Name = "panelpartyprofile"
        Me.panelpartyprofile.Size = New System.Drawing.Size(480, 360)
        Me.panelpartyprofile.TabIndex = 12
        Me.panelpartyprofile.Visible = False
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 3
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblPartyCaption, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnCloseParty, 2, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblPartyName, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtpartyName, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnPartyEdit, 2, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblPartyAddress, 0, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtpartyAddress, 1, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblState, 0, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbStateCode, 1, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblEmail, 0, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtEmail, 1, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblGstNO, 0, 5)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtGSTNo, 1, 5)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtpartyoutstanding, 1, 6)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblCustomerPoints, 0, 7)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 9
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(476, 356)
        Me.TableLayoutPanelDCS7.TabIndex = 0
        '
        'txtpartyName
        '
        Me.txtpartyName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtpartyName.DecimalPlaces = 0
        Me.txtpartyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartyName.FocusBackColor = System.Drawing.Color.White
        Me.txtpartyName.FocusForeColor = System.Drawing.Color.Black
        Me.txtpartyName.InlineText = "Customer Name"
        Me.txtpartyName.IsNegativeAllowed = False
        Me.txtpartyName.Location = New System.Drawing.Point(123, 44)
        Me.txtpartyName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpartyName.MaxLength = 100
        Me.txtpartyName.MaxLines = 0.0R
        Me.txtpartyName.MaxValue = 0.0R
        Me.txtpartyName.MinValue = 0.0R
        Me.txtpartyName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpartyName.Name = "txtpartyName"
        Me.txtpartyName.ShowSearchButton = False
        Me.txtpartyName.Size = New System.Drawing.Size(294, 28)
        Me.txtpartyName.SuppressNavigation = False
        Me.txtpartyName.TabIndex = 1
        Me.txtpartyName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'txtpartyAddress
        '
        Me.TableLayoutPanelDCS7.SetColumnSpan(Me.txtpartyAddress, 2)
        Me.txtpartyAddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtpartyAddress.DecimalPlaces = 0
        Me.txtpartyAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartyAddress.FocusBackColor = System.Drawing.Color.White
        Me.txtpartyAddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtpartyAddress.InlineText = "Address"
        Me.txtpartyAddress.IsNegativeAllowed = False
        Me.txtpartyAddress.Location = New System.Drawing.Point(123, 80)
        Me.txtpartyAddress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpartyAddress.MaxLength = 500
        Me.txtpartyAddress.MaxLines = 3.0R
        Me.txtpartyAddress.MaxValue = 0.0R
        Me.txtpartyAddress.MinValue = 0.0R
        Me.txtpartyAddress.Multiline = True
        Me.txtpartyAddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpartyAddress.Name = "txtpartyAddress"
        Me.txtpartyAddress.ShowSearchButton = False
        Me.txtpartyAddress.Size = New System.Drawing.Size(350, 52)
        Me.txtpartyAddress.SuppressNavigation = False
        Me.txtpartyAddress.TabIndex = 3
        Me.txtpartyAddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'cmbStateCode
        '
        Me.cmbStateCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbStateCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStateCode.FocusBackColor = System.Drawing.Color.White
        Me.cmbStateCode.FocusForeColor = System.Drawing.Color.Black
        Me.cmbStateCode.FormattingEnabled = True
        Me.cmbStateCode.Location = New System.Drawing.Point(123, 140)
        Me.cmbStateCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbStateCode.Name = "cmbStateCode"
        Me.cmbStateCode.Size = New System.Drawing.Size(294, 29)
        Me.cmbStateCode.StrictItemSelect = False
        Me.cmbStateCode.SuppressNavigation = False
        Me.cmbStateCode.TabIndex = 4
        '
        'txtEmail
        '
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.InlineText = "Email"
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.Location = New System.Drawing.Point(123, 176)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.MaxLines = 0.0R
        Me.txtEmail.MaxValue = 0.0R
        Me.txtEmail.MinValue = 0.0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.Size = New System.Drawing.Size(294, 28)
        Me.txtEmail.SuppressNavigation = False
        Me.txtEmail.TabIndex = 5
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'lblPartyName
        '
        Me.lblPartyName.AutoSize = True
        Me.lblPartyName.DisableRightButtonSwap = False
        Me.lblPartyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPartyName.Location = New System.Drawing.Point(3, 40)
        Me.lblPartyName.Name = "lblPartyName"
        Me.lblPartyName.SecondaryText = Nothing
        Me.lblPartyName.Size = New System.Drawing.Size(114, 36)
        Me.lblPartyName.TabIndex = 10
        Me.lblPartyName.Text = "Name"
        Me.lblPartyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPartyAddress
        '
        Me.lblPartyAddress.AutoSize = True
        Me.lblPartyAddress.DisableRightButtonSwap = False
        Me.lblPartyAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPartyAddress.Location = New System.Drawing.Point(3, 76)
        Me.lblPartyAddress.Name = "lblPartyAddress"
        Me.lblPartyAddress.SecondaryText = Nothing
        Me.lblPartyAddress.Size = New System.Drawing.Size(114, 60)
        Me.lblPartyAddress.TabIndex = 11
        Me.lblPartyAddress.Text = "Address"
        Me.lblPartyAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.DisableRightButtonSwap = False
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblState.Location = New System.Drawing.Point(3, 136)
        Me.lblState.Name = "lblState"
        Me.lblState.SecondaryText = Nothing
        Me.lblState.Size = New System.Drawing.Size(114, 36)
        Me.lblState.TabIndex = 12
        Me.lblState.Text = "State"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.Location = New System.Drawing.Point(3, 172)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.Size = New System.Drawing.Size(114, 36)
        Me.lblEmail.TabIndex = 13
        Me.lblEmail.Text = "Email"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGstNO
        '
        Me.lblGstNO.AutoSize = True
        Me.lblGstNO.DisableRightButtonSwap = False
        Me.lblGstNO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGstNO.Location = New System.Drawing.Point(3, 208)
        Me.lblGstNO.Name = "lblGstNO"
        Me.lblGstNO.SecondaryText = Nothing
        Me.lblGstNO.Size = New System.Drawing.Size(114, 36)
        Me.lblGstNO.TabIndex = 14
        Me.lblGstNO.Text = "GST No"
        Me.lblGstNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGSTNo
        '
        Me.txtGSTNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtGSTNo.DecimalPlaces = 0
        Me.txtGSTNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGSTNo.FocusBackColor = System.Drawing.Color.White
        Me.txtGSTNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtGSTNo.InlineText = "GSTIN"
        Me.txtGSTNo.IsNegativeAllowed = False
        Me.txtGSTNo.Location = New System.Drawing.Point(123, 212)
        Me.txtGSTNo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGSTNo.MaxLength = 15
        Me.txtGSTNo.MaxLines = 0.0R
        Me.txtGSTNo.MaxValue = 0.0R
        Me.txtGSTNo.MinValue = 0.0R
        Me.txtGSTNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGSTNo.Name = "txtGSTNo"
        Me.txtGSTNo.ShowSearchButton = False
        Me.txtGSTNo.Size = New System.Drawing.Size(294, 28)
        Me.txtGSTNo.SuppressNavigation = False
        Me.txtGSTNo.TabIndex = 6
        Me.txtGSTNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'btnCloseParty
        '
        Me.btnCloseParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseParty.FlatAppearance.BorderSize = 0
        Me.btnCloseParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseParty.Image = My.Resources.Resources.close21
        Me.btnCloseParty.Location = New System.Drawing.Point(423, 3)
        Me.btnCloseParty.Name = "btnCloseParty"
        Me.btnCloseParty.Size = New System.Drawing.Size(50, 34)
        Me.btnCloseParty.TabIndex = 8
        Me.btnCloseParty.TabStop = False
        Me.btnCloseParty.UseVisualStyleBackColor = True
        '
        'btnPartyEdit
        '
        Me.btnPartyEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPartyEdit.FlatAppearance.BorderSize = 0
        Me.btnPartyEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPartyEdit.Image = My.Resources.Resources.edit21
        Me.btnPartyEdit.Location = New System.Drawing.Point(423, 43)
        Me.btnPartyEdit.Name = "btnPartyEdit"
        Me.btnPartyEdit.Size = New System.Drawing.Size(50, 30)
        Me.btnPartyEdit.TabIndex = 2
        Me.btnPartyEdit.TabStop = False
        Me.btnPartyEdit.UseVisualStyleBackColor = True
        '
        'lblCustomerPoints
        '
        Me.TableLayoutPanelDCS7.SetColumnSpan(Me.lblCustomerPoints, 3)
        Me.lblCustomerPoints.DisableRightButtonSwap = False
        Me.lblCustomerPoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCustomerPoints.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.lblCustomerPoints.Location = New System.Drawing.Point(3, 280)
        Me.lblCustomerPoints.Name = "lblCustomerPoints"
        Me.lblCustomerPoints.SecondaryText = Nothing
        Me.lblCustomerPoints.Size = New System.Drawing.Size(470, 76)
        Me.lblCustomerPoints.TabIndex = 16
        Me.lblCustomerPoints.Tag = ""
        Me.lblCustomerPoints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 244)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 36)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Outstanding"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpartyoutstanding
        '
        Me.txtpartyoutstanding.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtpartyoutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpartyoutstanding.Location = New System.Drawing.Point(123, 248)
        Me.txtpartyoutstanding.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtpartyoutstanding.Name = "txtpartyoutstanding"
        Me.txtpartyoutstanding.ReadOnly = True
        Me.txtpartyoutstanding.Size = New System.Drawing.Size(294, 25)
        Me.txtpartyoutstanding.TabIndex = 7
        Me.txtpartyoutstanding.TabStop = False
        Me.txtpartyoutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPartyCaption
        '
        Me.TableLayoutPanelDCS7.SetColumnSpan(Me.lblPartyCaption, 2)
        Me.lblPartyCaption.DisableRightButtonSwap = False
        Me.lblPartyCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPartyCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartyCaption.Location = New System.Drawing.Point(3, 0)
        Me.lblPartyCaption.Name = "lblPartyCaption"
        Me.lblPartyCaption.SecondaryText = Nothing
        Me.lblPartyCaption.Size = New System.Drawing.Size(414, 40)
        Me.lblPartyCaption.TabIndex = 9
        Me.lblPartyCaption.Text = "Customer Profile"
        Me.lblPartyCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelsearch
        '
        Me.panelsearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelsearch.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.panelsearch.Location = New System.Drawing.Point(10, 220)
        Me.panelsearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.panelsearch.Name = "panelsearch"
        Me.panelsearch.Size = New System.Drawing.Size(800, 400)
        Me.panelsearch.TabIndex = 2
        Me.panelsearch.Visible = False
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 8
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtSearchItem, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblSelected, 1, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnRefreshSubWindow, 2, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnNew, 3, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnItemEdit, 4, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnView, 5, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnBatchCreate, 6, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnCloseSearchpanel, 7, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cboSearchType, 0, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.lblQty, 1, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.dgvSubMenu, 0, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 4
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(796, 396)
        Me.TableLayoutPanelDCS4.TabIndex = 0
        '
        'btnRefreshSubWindow
        '
        Me.btnRefreshSubWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefreshSubWindow.FlatAppearance.BorderSize = 0
        Me.btnRefreshSubWindow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSubWindow.Image = My.Resources.Resources.refresh_NW
        Me.btnRefreshSubWindow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefreshSubWindow.Location = New System.Drawing.Point(375, 2)
        Me.btnRefreshSubWindow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnRefreshSubWindow.Name = "btnRefreshSubWindow"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnRefreshSubWindow, 2)
        Me.btnRefreshSubWindow.Size = New System.Drawing.Size(64, 53)
        Me.btnRefreshSubWindow.TabIndex = 12
        Me.btnRefreshSubWindow.Text = "Refresh"
        Me.btnRefreshSubWindow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefreshSubWindow.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TableLayoutPanelDCS4.SetColumnSpan(Me.Label3, 8)
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 376)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(790, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "New(F3)  Up/Down to select, Enter to add, Close [Escape Key]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSearchItem
        '
        Me.txtSearchItem.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtSearchItem.DecimalPlaces = 0
        Me.txtSearchItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchItem.FocusBackColor = System.Drawing.Color.White
        Me.txtSearchItem.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearchItem.InlineText = "Search Item"
        Me.txtSearchItem.IsNegativeAllowed = False
        Me.txtSearchItem.Location = New System.Drawing.Point(3, 2)
        Me.txtSearchItem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSearchItem.MaxLength = 100
        Me.txtSearchItem.MaxLines = 0.0R
        Me.txtSearchItem.MaxValue = 0.0R
        Me.txtSearchItem.MinValue = 0.0R
        Me.txtSearchItem.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearchItem.Name = "txtSearchItem"
        Me.txtSearchItem.ShowSearchButton = False
        Me.txtSearchItem.Size = New System.Drawing.Size(179, 23)
        Me.txtSearchItem.SuppressNavigation = False
        Me.txtSearchItem.TabIndex = 0
        Me.txtSearchItem.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.General
        '
        'cboSearchType
        '
        Me.cboSearchType.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(3, 29)
        Me.cboSearchType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(179, 25)
        Me.cboSearchType.TabIndex = 10
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.BackColor = System.Drawing.Color.DimGray
        Me.lblSelected.DisableRightButtonSwap = False
        Me.lblSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelected.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.ForeColor = System.Drawing.Color.Snow
        Me.lblSelected.Location = New System.Drawing.Point(188, 0)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.SecondaryText = Nothing
        Me.lblSelected.Size = New System.Drawing.Size(181, 27)
        Me.lblSelected.TabIndex = 1
        Me.lblSelected.Text = "[]"
        Me.lblSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new21
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(445, 2)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnNew.Name = "btnNew"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnNew, 2)
        Me.btnNew.Size = New System.Drawing.Size(64, 53)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemEdit.FlatAppearance.BorderSize = 0
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemEdit.Image = My.Resources.Resources.edit21
        Me.btnItemEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnItemEdit.Location = New System.Drawing.Point(515, 2)
        Me.btnItemEdit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnItemEdit, 2)
        Me.btnItemEdit.Size = New System.Drawing.Size(64, 53)
        Me.btnItemEdit.TabIndex = 4
        Me.btnItemEdit.Text = "Edit"
        Me.btnItemEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnItemEdit.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnView.FlatAppearance.BorderSize = 0
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Image = My.Resources.Resources.analysis1
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnView.Location = New System.Drawing.Point(585, 2)
        Me.btnView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnView.Name = "btnView"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnView, 2)
        Me.btnView.Size = New System.Drawing.Size(64, 53)
        Me.btnView.TabIndex = 9
        Me.btnView.Text = "Analysis"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnBatchCreate
        '
        Me.btnBatchCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCreate.FlatAppearance.BorderSize = 0
        Me.btnBatchCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCreate.Image = My.Resources.Resources.barcode
        Me.btnBatchCreate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBatchCreate.Location = New System.Drawing.Point(655, 2)
        Me.btnBatchCreate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnBatchCreate.Name = "btnBatchCreate"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnBatchCreate, 2)
        Me.btnBatchCreate.Size = New System.Drawing.Size(64, 53)
        Me.btnBatchCreate.TabIndex = 7
        Me.btnBatchCreate.Text = "Batch"
        Me.btnBatchCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatchCreate.UseVisualStyleBackColor = True
        '
        'btnCloseSearchpanel
        '
        Me.btnCloseSearchpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCloseSearchpanel.FlatAppearance.BorderSize = 0
        Me.btnCloseSearchpanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseSearchpanel.Image = My.Resources.Resources.close21
        Me.btnCloseSearchpanel.Location = New System.Drawing.Point(725, 2)
        Me.btnCloseSearchpanel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCloseSearchpanel.Name = "btnCloseSearchpanel"
        Me.TableLayoutPanelDCS4.SetRowSpan(Me.btnCloseSearchpanel, 2)
        Me.btnCloseSearchpanel.Size = New System.Drawing.Size(38, 53)
        Me.btnCloseSearchpanel.TabIndex = 13
        Me.btnCloseSearchpanel.UseVisualStyleBackColor = True
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.BackColor = System.Drawing.Color.Gray
        Me.lblQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQty.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblQty.Location = New System.Drawing.Point(188, 27)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(181, 30)
        Me.lblQty.TabIndex = 14
        Me.lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvSubMenu1
        '
    End Sub

End Class
