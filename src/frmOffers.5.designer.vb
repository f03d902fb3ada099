Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Me.tlpitem.Controls.Add(Me.cboSearchType, 0, 1)
        Me.tlpitem.Controls.Add(Me.BTNrEFRESHsUBWINDOW, 2, 0)
        Me.tlpitem.Controls.Add(Me.btnPrintbarCode, 7, 0)
        Me.tlpitem.Controls.Add(Me.lblVirtuaSearch, 0, 0)
        Me.tlpitem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpitem.Location = New System.Drawing.Point(0, 0)
        Me.tlpitem.Name = "tlpitem"
        Me.tlpitem.RowCount = 4
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpitem.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpitem.Size = New System.Drawing.Size(681, 287)
        Me.tlpitem.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tlpitem.SetColumnSpan(Me.Label3, 7)
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 267)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(605, 20)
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
        Me.dgvSubMenu.Size = New System.Drawing.Size(675, 205)
        Me.dgvSubMenu.TabIndex = 0
        '
        'btnBatchCreate
        '
        Me.btnBatchCreate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBatchCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatchCreate.Image = My.Resources.Resources.new_30_x30
        Me.btnBatchCreate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBatchCreate.Location = New System.Drawing.Point(544, 4)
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
        Me.btnItemEdit.Location = New System.Drawing.Point(404, 3)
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
        Me.btnNew.Location = New System.Drawing.Point(334, 3)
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
        Me.btnView.Location = New System.Drawing.Point(474, 3)
        Me.btnView.Name = "btnView"
        Me.tlpitem.SetRowSpan(Me.btnView, 2)
        Me.btnView.Size = New System.Drawing.Size(64, 50)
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
        Me.tlpitem.SetRowSpan(Me.lblSelected, 2)
        Me.lblSelected.SecondaryText = Nothing
        Me.lblSelected.Size = New System.Drawing.Size(70, 32)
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
        Me.cboSearchType.Location = New System.Drawing.Point(3, 31)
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
        Me.BTNrEFRESHsUBWINDOW.Location = New System.Drawing.Point(264, 3)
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
        Me.btnPrintbarCode.Location = New System.Drawing.Point(614, 4)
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
        'PanelBoundaries
        '
        Me.PanelBoundaries.ColumnCount = 1
        Me.PanelBoundaries.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.PanelBoundaries.Controls.Add(Me.LabelDCS22, 0, 0)
        Me.PanelBoundaries.Controls.Add(Me.btnBoundary, 0, 2)
        Me.PanelBoundaries.Controls.Add(Me.TabBoundary, 0, 1)
        Me.PanelBoundaries.Location = New System.Drawing.Point(300, 0)
        Me.PanelBoundaries.Name = "PanelBoundaries"
        Me.PanelBoundaries.RowCount = 3
        Me.PanelBoundaries.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.39669!))
        Me.PanelBoundaries.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.6033!))
        Me.PanelBoundaries.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.PanelBoundaries.Size = New System.Drawing.Size(611, 292)
        Me.PanelBoundaries.TabIndex = 40
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.BackColor = System.Drawing.Color.Black
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS22.ForeColor = System.Drawing.Color.White
        Me.LabelDCS22.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(605, 30)
        Me.LabelDCS22.TabIndex = 1
        Me.LabelDCS22.Text = "Boundaries"
        '
        'btnBoundary
        '
        Me.btnBoundary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBoundary.Location = New System.Drawing.Point(513, 261)
        Me.btnBoundary.Name = "btnBoundary"
        Me.btnBoundary.Size = New System.Drawing.Size(95, 28)
        Me.btnBoundary.TabIndex = 2
        Me.btnBoundary.Text = "Apply"
        Me.btnBoundary.UseVisualStyleBackColor = True
        '
        'TabBoundary
        '
        Me.TabBoundary.Controls.Add(Me.TimeBoundaries)
        Me.TabBoundary.Controls.Add(Me.DayBoundaries)
        Me.TabBoundary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabBoundary.Location = New System.Drawing.Point(3, 33)
        Me.TabBoundary.Name = "TabBoundary"
        Me.TabBoundary.SelectedIndex = 0
        Me.TabBoundary.Size = New System.Drawing.Size(605, 212)
        Me.TabBoundary.TabIndex = 0
        '
        'TimeBoundaries
        '
        Me.TimeBoundaries.Controls.Add(Me.chkSetTimeBoundary)
        Me.TimeBoundaries.Controls.Add(Me.dtpBoundaryToTime)
        Me.TimeBoundaries.Controls.Add(Me.dtpBoundaryFromTime)
        Me.TimeBoundaries.Controls.Add(Me.LabelDCS24)
        Me.TimeBoundaries.Controls.Add(Me.LabelDCS23)
        Me.TimeBoundaries.Location = New System.Drawing.Point(4, 30)
        Me.TimeBoundaries.Name = "TimeBoundaries"
        Me.TimeBoundaries.Padding = New System.Windows.Forms.Padding(3)
        Me.TimeBoundaries.Size = New System.Drawing.Size(597, 178)
        Me.TimeBoundaries.TabIndex = 0
        Me.TimeBoundaries.Text = "Time Boundaries"
        Me.TimeBoundaries.UseVisualStyleBackColor = True
        '
        'chkSetTimeBoundary
        '
        Me.chkSetTimeBoundary.AutoSize = True
        Me.chkSetTimeBoundary.Location = New System.Drawing.Point(17, 21)
        Me.chkSetTimeBoundary.Name = "chkSetTimeBoundary"
        Me.chkSetTimeBoundary.Size = New System.Drawing.Size(349, 27)
        Me.chkSetTimeBoundary.TabIndex = 5
        Me.chkSetTimeBoundary.Text = "set from and to Timings to avail the offer "
        Me.chkSetTimeBoundary.UseVisualStyleBackColor = True
        '
        'dtpBoundaryToTime
        '
        Me.dtpBoundaryToTime.CustomFormat = "HH:mm:sss"
        Me.dtpBoundaryToTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpBoundaryToTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpBoundaryToTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBoundaryToTime.Location = New System.Drawing.Point(267, 83)
        Me.dtpBoundaryToTime.Name = "dtpBoundaryToTime"
        Me.dtpBoundaryToTime.ShowUpDown = True
        Me.dtpBoundaryToTime.Size = New System.Drawing.Size(138, 29)
        Me.dtpBoundaryToTime.TabIndex = 4
        Me.dtpBoundaryToTime.Value = New Date(2019, 2, 22, 0, 0, 0, 0)
        Me.dtpBoundaryToTime.ValueFormatted = New Date(2019, 2, 22, 0, 0, 0, 0)
        Me.dtpBoundaryToTime.Visible = False
        '
        'dtpBoundaryFromTime
        '
        Me.dtpBoundaryFromTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpBoundaryFromTime.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpBoundaryFromTime.CalendarTitleBackColor = System.Drawing.Color.White
        Me.dtpBoundaryFromTime.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtpBoundaryFromTime.CalendarTrailingForeColor = System.Drawing.Color.Black
        Me.dtpBoundaryFromTime.CustomFormat = "HH:mm:sss"
        Me.dtpBoundaryFromTime.FocusBackColor = System.Drawing.Color.White
        Me.dtpBoundaryFromTime.FocusForeColor = System.Drawing.Color.Black
        Me.dtpBoundaryFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBoundaryFromTime.Location = New System.Drawing.Point(17, 83)
        Me.dtpBoundaryFromTime.Name = "dtpBoundaryFromTime"
        Me.dtpBoundaryFromTime.ShowUpDown = True
        Me.dtpBoundaryFromTime.Size = New System.Drawing.Size(138, 29)
        Me.dtpBoundaryFromTime.TabIndex = 3
        Me.dtpBoundaryFromTime.Value = New Date(2019, 2, 22, 0, 0, 0, 0)
        Me.dtpBoundaryFromTime.ValueFormatted = New Date(2019, 2, 22, 0, 0, 0, 0)
        Me.dtpBoundaryFromTime.Visible = False
        '
        'LabelDCS24
        '
        Me.LabelDCS24.AutoSize = True
        Me.LabelDCS24.DisableRightButtonSwap = False
        Me.LabelDCS24.Location = New System.Drawing.Point(264, 54)
        Me.LabelDCS24.Name = "LabelDCS24"
        Me.LabelDCS24.SecondaryText = Nothing
        Me.LabelDCS24.Size = New System.Drawing.Size(69, 23)
        Me.LabelDCS24.TabIndex = 2
        Me.LabelDCS24.Text = "To Time"
        Me.LabelDCS24.Visible = False
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Location = New System.Drawing.Point(14, 54)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(95, 23)
        Me.LabelDCS23.TabIndex = 1
        Me.LabelDCS23.Text = "From Time:"
        Me.LabelDCS23.Visible = False
        '
        'DayBoundaries
        '
        Me.DayBoundaries.Controls.Add(Me.Tlpdayboundary)
        Me.DayBoundaries.Location = New System.Drawing.Point(4, 30)
        Me.DayBoundaries.Name = "DayBoundaries"
        Me.DayBoundaries.Padding = New System.Windows.Forms.Padding(3)
        Me.DayBoundaries.Size = New System.Drawing.Size(597, 178)
        Me.DayBoundaries.TabIndex = 1
        Me.DayBoundaries.Text = "Day Boundaries"
        Me.DayBoundaries.UseVisualStyleBackColor = True
        '
        'Tlpdayboundary
        '
        Me.Tlpdayboundary.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tlpdayboundary.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.Tlpdayboundary.ColumnCount = 8
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.30869!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.09057!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.45578!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.60544!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.353742!))
        Me.Tlpdayboundary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS37, 7, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS25, 0, 1)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS26, 0, 2)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS27, 0, 3)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS28, 0, 4)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS29, 0, 5)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS30, 1, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS31, 2, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS32, 3, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS33, 4, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS34, 5, 0)
        Me.Tlpdayboundary.Controls.Add(Me.LabelDCS35, 6, 0)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Sunday, 1, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Monday, 2, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Sunday, 1, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Sunday, 1, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Sunday, 1, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Sunday, 1, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Monday, 2, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Monday, 2, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Monday, 2, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Monday, 2, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Tuesday, 3, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Tuesday, 3, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Tuesday, 3, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Tuesday, 3, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Tuesday, 3, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Wednesday, 4, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Wednesday, 4, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Wednesday, 4, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Wednesday, 4, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Wednesday, 4, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Thursday, 5, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Thursday, 5, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Thursday, 5, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Thursday, 5, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Thursday, 5, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Friday, 6, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Friday, 6, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Friday, 6, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Friday, 6, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Friday, 6, 5)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek1Saturday, 7, 1)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek2Saturday, 7, 2)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek3Saturday, 7, 3)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek4Saturday, 7, 4)
        Me.Tlpdayboundary.Controls.Add(Me.chkWeek5Saturday, 7, 5)
        Me.Tlpdayboundary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tlpdayboundary.Location = New System.Drawing.Point(3, 3)
        Me.Tlpdayboundary.Name = "Tlpdayboundary"
        Me.Tlpdayboundary.RowCount = 6
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.Tlpdayboundary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlpdayboundary.Size = New System.Drawing.Size(591, 172)
        Me.Tlpdayboundary.TabIndex = 0
        '
        'LabelDCS37
        '
        Me.LabelDCS37.AutoSize = True
        Me.LabelDCS37.BackColor = System.Drawing.Color.Gold
        Me.LabelDCS37.DisableRightButtonSwap = False
        Me.LabelDCS37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS37.Location = New System.Drawing.Point(516, 3)
        Me.LabelDCS37.Name = "LabelDCS37"
        Me.LabelDCS37.SecondaryText = Nothing
        Me.LabelDCS37.Size = New System.Drawing.Size(69, 25)
        Me.LabelDCS37.TabIndex = 12
        Me.LabelDCS37.Text = "Saturday"
        '
        'LabelDCS25
        '
        Me.LabelDCS25.AutoSize = True
        Me.LabelDCS25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS25.DisableRightButtonSwap = False
        Me.LabelDCS25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS25.Location = New System.Drawing.Point(6, 31)
        Me.LabelDCS25.Name = "LabelDCS25"
        Me.LabelDCS25.SecondaryText = Nothing
        Me.LabelDCS25.Size = New System.Drawing.Size(69, 25)
        Me.LabelDCS25.TabIndex = 0
        Me.LabelDCS25.Text = "Week 1"
        '
        'LabelDCS26
        '
        Me.LabelDCS26.AutoSize = True
        Me.LabelDCS26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS26.DisableRightButtonSwap = False
        Me.LabelDCS26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS26.Location = New System.Drawing.Point(6, 59)
        Me.LabelDCS26.Name = "LabelDCS26"
        Me.LabelDCS26.SecondaryText = Nothing
        Me.LabelDCS26.Size = New System.Drawing.Size(69, 25)
        Me.LabelDCS26.TabIndex = 1
        Me.LabelDCS26.Text = "Week 2"
        '
        'LabelDCS27
        '
        Me.LabelDCS27.AutoSize = True
        Me.LabelDCS27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS27.DisableRightButtonSwap = False
        Me.LabelDCS27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS27.Location = New System.Drawing.Point(6, 87)
        Me.LabelDCS27.Name = "LabelDCS27"
        Me.LabelDCS27.SecondaryText = Nothing
        Me.LabelDCS27.Size = New System.Drawing.Size(69, 25)
        Me.LabelDCS27.TabIndex = 2
        Me.LabelDCS27.Text = "Week 3"
        '
        'LabelDCS28
        '
        Me.LabelDCS28.AutoSize = True
        Me.LabelDCS28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS28.DisableRightButtonSwap = False
        Me.LabelDCS28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS28.Location = New System.Drawing.Point(6, 115)
        Me.LabelDCS28.Name = "LabelDCS28"
        Me.LabelDCS28.SecondaryText = Nothing
        Me.LabelDCS28.Size = New System.Drawing.Size(69, 25)
        Me.LabelDCS28.TabIndex = 3
        Me.LabelDCS28.Text = "Week 4"
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS29.Location = New System.Drawing.Point(6, 143)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(69, 26)
        Me.LabelDCS29.TabIndex = 4
        Me.LabelDCS29.Text = "Week 5"
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.BackColor = System.Drawing.Color.Red
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS30.Location = New System.Drawing.Point(84, 3)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(56, 25)
        Me.LabelDCS30.TabIndex = 5
        Me.LabelDCS30.Text = "Sunday"
        '
        'LabelDCS31
        '
        Me.LabelDCS31.AutoSize = True
        Me.LabelDCS31.BackColor = System.Drawing.Color.Aquamarine
        Me.LabelDCS31.DisableRightButtonSwap = False
        Me.LabelDCS31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS31.Location = New System.Drawing.Point(149, 3)
        Me.LabelDCS31.Name = "LabelDCS31"
        Me.LabelDCS31.SecondaryText = Nothing
        Me.LabelDCS31.Size = New System.Drawing.Size(64, 25)
        Me.LabelDCS31.TabIndex = 6
        Me.LabelDCS31.Text = "Monday"
        '
        'LabelDCS32
        '
        Me.LabelDCS32.AutoSize = True
        Me.LabelDCS32.BackColor = System.Drawing.Color.MediumPurple
        Me.LabelDCS32.DisableRightButtonSwap = False
        Me.LabelDCS32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS32.Location = New System.Drawing.Point(222, 3)
        Me.LabelDCS32.Name = "LabelDCS32"
        Me.LabelDCS32.SecondaryText = Nothing
        Me.LabelDCS32.Size = New System.Drawing.Size(64, 25)
        Me.LabelDCS32.TabIndex = 7
        Me.LabelDCS32.Text = "Tuesday"
        '
        'LabelDCS33
        '
        Me.LabelDCS33.AutoSize = True
        Me.LabelDCS33.BackColor = System.Drawing.Color.GreenYellow
        Me.LabelDCS33.DisableRightButtonSwap = False
        Me.LabelDCS33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS33.Location = New System.Drawing.Point(295, 3)
        Me.LabelDCS33.Name = "LabelDCS33"
        Me.LabelDCS33.SecondaryText = Nothing
        Me.LabelDCS33.Size = New System.Drawing.Size(76, 25)
        Me.LabelDCS33.TabIndex = 8
        Me.LabelDCS33.Text = "Wednesday"
        '
        'LabelDCS34
        '
        Me.LabelDCS34.AutoSize = True
        Me.LabelDCS34.BackColor = System.Drawing.Color.Magenta
        Me.LabelDCS34.DisableRightButtonSwap = False
        Me.LabelDCS34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS34.Location = New System.Drawing.Point(380, 3)
        Me.LabelDCS34.Name = "LabelDCS34"
        Me.LabelDCS34.SecondaryText = Nothing
        Me.LabelDCS34.Size = New System.Drawing.Size(71, 25)
        Me.LabelDCS34.TabIndex = 9
        Me.LabelDCS34.Text = "Thursday"
        '
        'LabelDCS35
        '
        Me.LabelDCS35.AutoSize = True
        Me.LabelDCS35.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.LabelDCS35.DisableRightButtonSwap = False
        Me.LabelDCS35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS35.Location = New System.Drawing.Point(460, 3)
        Me.LabelDCS35.Name = "LabelDCS35"
        Me.LabelDCS35.SecondaryText = Nothing
        Me.LabelDCS35.Size = New System.Drawing.Size(47, 25)
        Me.LabelDCS35.TabIndex = 10
        Me.LabelDCS35.Text = "Friday"
        '
        'chkWeek1Sunday
        '
        Me.chkWeek1Sunday.AutoSize = True
        Me.chkWeek1Sunday.BackColor = System.Drawing.Color.Red
        Me.chkWeek1Sunday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Sunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Sunday.Location = New System.Drawing.Point(84, 34)
        Me.chkWeek1Sunday.Name = "chkWeek1Sunday"
        Me.chkWeek1Sunday.Size = New System.Drawing.Size(56, 19)
        Me.chkWeek1Sunday.TabIndex = 13
        Me.chkWeek1Sunday.UseVisualStyleBackColor = False
        '
        'chkWeek1Monday
        '
        Me.chkWeek1Monday.AutoSize = True
        Me.chkWeek1Monday.BackColor = System.Drawing.Color.Aquamarine
        Me.chkWeek1Monday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Monday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Monday.Location = New System.Drawing.Point(149, 34)
        Me.chkWeek1Monday.Name = "chkWeek1Monday"
        Me.chkWeek1Monday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek1Monday.TabIndex = 14
        Me.chkWeek1Monday.UseVisualStyleBackColor = False
        '
        'chkWeek2Sunday
        '
        Me.chkWeek2Sunday.AutoSize = True
        Me.chkWeek2Sunday.BackColor = System.Drawing.Color.Red
        Me.chkWeek2Sunday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Sunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Sunday.Location = New System.Drawing.Point(84, 62)
        Me.chkWeek2Sunday.Name = "chkWeek2Sunday"
        Me.chkWeek2Sunday.Size = New System.Drawing.Size(56, 19)
        Me.chkWeek2Sunday.TabIndex = 15
        Me.chkWeek2Sunday.UseVisualStyleBackColor = False
        '
        'chkWeek3Sunday
        '
        Me.chkWeek3Sunday.AutoSize = True
        Me.chkWeek3Sunday.BackColor = System.Drawing.Color.Red
        Me.chkWeek3Sunday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Sunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Sunday.Location = New System.Drawing.Point(84, 90)
        Me.chkWeek3Sunday.Name = "chkWeek3Sunday"
        Me.chkWeek3Sunday.Size = New System.Drawing.Size(56, 19)
        Me.chkWeek3Sunday.TabIndex = 16
        Me.chkWeek3Sunday.UseVisualStyleBackColor = False
        '
        'chkWeek4Sunday
        '
        Me.chkWeek4Sunday.AutoSize = True
        Me.chkWeek4Sunday.BackColor = System.Drawing.Color.Red
        Me.chkWeek4Sunday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Sunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Sunday.Location = New System.Drawing.Point(84, 118)
        Me.chkWeek4Sunday.Name = "chkWeek4Sunday"
        Me.chkWeek4Sunday.Size = New System.Drawing.Size(56, 19)
        Me.chkWeek4Sunday.TabIndex = 17
        Me.chkWeek4Sunday.UseVisualStyleBackColor = False
        '
        'chkWeek5Sunday
        '
        Me.chkWeek5Sunday.AutoSize = True
        Me.chkWeek5Sunday.BackColor = System.Drawing.Color.Red
        Me.chkWeek5Sunday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Sunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Sunday.Location = New System.Drawing.Point(84, 146)
        Me.chkWeek5Sunday.Name = "chkWeek5Sunday"
        Me.chkWeek5Sunday.Size = New System.Drawing.Size(56, 20)
        Me.chkWeek5Sunday.TabIndex = 18
        Me.chkWeek5Sunday.UseVisualStyleBackColor = False
        '
        'chkWeek2Monday
        '
        Me.chkWeek2Monday.AutoSize = True
        Me.chkWeek2Monday.BackColor = System.Drawing.Color.Aquamarine
        Me.chkWeek2Monday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Monday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Monday.Location = New System.Drawing.Point(149, 62)
        Me.chkWeek2Monday.Name = "chkWeek2Monday"
        Me.chkWeek2Monday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek2Monday.TabIndex = 19
        Me.chkWeek2Monday.UseVisualStyleBackColor = False
        '
        'chkWeek3Monday
        '
        Me.chkWeek3Monday.AutoSize = True
        Me.chkWeek3Monday.BackColor = System.Drawing.Color.Aquamarine
        Me.chkWeek3Monday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Monday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Monday.Location = New System.Drawing.Point(149, 90)
        Me.chkWeek3Monday.Name = "chkWeek3Monday"
        Me.chkWeek3Monday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek3Monday.TabIndex = 20
        Me.chkWeek3Monday.UseVisualStyleBackColor = False
        '
        'chkWeek4Monday
        '
        Me.chkWeek4Monday.AutoSize = True
        Me.chkWeek4Monday.BackColor = System.Drawing.Color.Aquamarine
        Me.chkWeek4Monday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Monday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Monday.Location = New System.Drawing.Point(149, 118)
        Me.chkWeek4Monday.Name = "chkWeek4Monday"
        Me.chkWeek4Monday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek4Monday.TabIndex = 21
        Me.chkWeek4Monday.UseVisualStyleBackColor = False
        '
        'chkWeek5Monday
        '
        Me.chkWeek5Monday.AutoSize = True
        Me.chkWeek5Monday.BackColor = System.Drawing.Color.Aquamarine
        Me.chkWeek5Monday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Monday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Monday.Location = New System.Drawing.Point(149, 146)
        Me.chkWeek5Monday.Name = "chkWeek5Monday"
        Me.chkWeek5Monday.Size = New System.Drawing.Size(64, 20)
        Me.chkWeek5Monday.TabIndex = 21
        Me.chkWeek5Monday.UseVisualStyleBackColor = False
        '
        'chkWeek1Tuesday
        '
        Me.chkWeek1Tuesday.AutoSize = True
        Me.chkWeek1Tuesday.BackColor = System.Drawing.Color.MediumPurple
        Me.chkWeek1Tuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Tuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Tuesday.Location = New System.Drawing.Point(222, 34)
        Me.chkWeek1Tuesday.Name = "chkWeek1Tuesday"
        Me.chkWeek1Tuesday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek1Tuesday.TabIndex = 22
        Me.chkWeek1Tuesday.UseVisualStyleBackColor = False
        '
        'chkWeek2Tuesday
        '
        Me.chkWeek2Tuesday.AutoSize = True
        Me.chkWeek2Tuesday.BackColor = System.Drawing.Color.MediumPurple
        Me.chkWeek2Tuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Tuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Tuesday.Location = New System.Drawing.Point(222, 62)
        Me.chkWeek2Tuesday.Name = "chkWeek2Tuesday"
        Me.chkWeek2Tuesday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek2Tuesday.TabIndex = 23
        Me.chkWeek2Tuesday.UseVisualStyleBackColor = False
        '
        'chkWeek3Tuesday
        '
        Me.chkWeek3Tuesday.AutoSize = True
        Me.chkWeek3Tuesday.BackColor = System.Drawing.Color.MediumPurple
        Me.chkWeek3Tuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Tuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Tuesday.Location = New System.Drawing.Point(222, 90)
        Me.chkWeek3Tuesday.Name = "chkWeek3Tuesday"
        Me.chkWeek3Tuesday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek3Tuesday.TabIndex = 24
        Me.chkWeek3Tuesday.UseVisualStyleBackColor = False
        '
        'chkWeek4Tuesday
        '
        Me.chkWeek4Tuesday.AutoSize = True
        Me.chkWeek4Tuesday.BackColor = System.Drawing.Color.MediumPurple
        Me.chkWeek4Tuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Tuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Tuesday.Location = New System.Drawing.Point(222, 118)
        Me.chkWeek4Tuesday.Name = "chkWeek4Tuesday"
        Me.chkWeek4Tuesday.Size = New System.Drawing.Size(64, 19)
        Me.chkWeek4Tuesday.TabIndex = 25
        Me.chkWeek4Tuesday.UseVisualStyleBackColor = False
        '
        'chkWeek5Tuesday
        '
        Me.chkWeek5Tuesday.AutoSize = True
        Me.chkWeek5Tuesday.BackColor = System.Drawing.Color.MediumPurple
        Me.chkWeek5Tuesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Tuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Tuesday.Location = New System.Drawing.Point(222, 146)
        Me.chkWeek5Tuesday.Name = "chkWeek5Tuesday"
        Me.chkWeek5Tuesday.Size = New System.Drawing.Size(64, 20)
        Me.chkWeek5Tuesday.TabIndex = 26
        Me.chkWeek5Tuesday.UseVisualStyleBackColor = False
        '
        'chkWeek1Wednesday
        '
        Me.chkWeek1Wednesday.AutoSize = True
        Me.chkWeek1Wednesday.BackColor = System.Drawing.Color.GreenYellow
        Me.chkWeek1Wednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Wednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Wednesday.Location = New System.Drawing.Point(295, 34)
        Me.chkWeek1Wednesday.Name = "chkWeek1Wednesday"
        Me.chkWeek1Wednesday.Size = New System.Drawing.Size(76, 19)
        Me.chkWeek1Wednesday.TabIndex = 27
        Me.chkWeek1Wednesday.UseVisualStyleBackColor = False
        '
        'chkWeek2Wednesday
        '
        Me.chkWeek2Wednesday.AutoSize = True
        Me.chkWeek2Wednesday.BackColor = System.Drawing.Color.GreenYellow
        Me.chkWeek2Wednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek2Wednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek2Wednesday.Location = New System.Drawing.Point(295, 62)
        Me.chkWeek2Wednesday.Name = "chkWeek2Wednesday"
        Me.chkWeek2Wednesday.Size = New System.Drawing.Size(76, 19)
        Me.chkWeek2Wednesday.TabIndex = 28
        Me.chkWeek2Wednesday.UseVisualStyleBackColor = False
        '
        'chkWeek3Wednesday
        '
        Me.chkWeek3Wednesday.AutoSize = True
        Me.chkWeek3Wednesday.BackColor = System.Drawing.Color.GreenYellow
        Me.chkWeek3Wednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek3Wednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek3Wednesday.Location = New System.Drawing.Point(295, 90)
        Me.chkWeek3Wednesday.Name = "chkWeek3Wednesday"
        Me.chkWeek3Wednesday.Size = New System.Drawing.Size(76, 19)
        Me.chkWeek3Wednesday.TabIndex = 29
        Me.chkWeek3Wednesday.UseVisualStyleBackColor = False
        '
        'chkWeek4Wednesday
        '
        Me.chkWeek4Wednesday.AutoSize = True
        Me.chkWeek4Wednesday.BackColor = System.Drawing.Color.GreenYellow
        Me.chkWeek4Wednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek4Wednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek4Wednesday.Location = New System.Drawing.Point(295, 118)
        Me.chkWeek4Wednesday.Name = "chkWeek4Wednesday"
        Me.chkWeek4Wednesday.Size = New System.Drawing.Size(76, 19)
        Me.chkWeek4Wednesday.TabIndex = 30
        Me.chkWeek4Wednesday.UseVisualStyleBackColor = False
        '
        'chkWeek5Wednesday
        '
        Me.chkWeek5Wednesday.AutoSize = True
        Me.chkWeek5Wednesday.BackColor = System.Drawing.Color.GreenYellow
        Me.chkWeek5Wednesday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek5Wednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek5Wednesday.Location = New System.Drawing.Point(295, 146)
        Me.chkWeek5Wednesday.Name = "chkWeek5Wednesday"
        Me.chkWeek5Wednesday.Size = New System.Drawing.Size(76, 20)
        Me.chkWeek5Wednesday.TabIndex = 31
        Me.chkWeek5Wednesday.UseVisualStyleBackColor = False
        '
        'chkWeek1Thursday
        '
        Me.chkWeek1Thursday.AutoSize = True
        Me.chkWeek1Thursday.BackColor = System.Drawing.Color.Magenta
        Me.chkWeek1Thursday.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWeek1Thursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkWeek1Thursday.Location = New System.Drawing.Point(380, 34)
        Me.chkWeek1Thursday.Name = "chkWeek1Thursday"
        Me.chkWeek1Thursday.Size = New System.Drawing.Size(71, 19)
        Me.chkWeek1Thursday.TabIndex = 32
        Me.chkWeek1Thursday.UseVisualStyleBackColor = False
        '
        'chkWeek2Thursday
        '
        Me.chkWeek2Thursday.AutoSize = True
        Me.chkWeek2Thursday.BackColor = System.Drawing.Color.Magenta
    End Sub
End Class
