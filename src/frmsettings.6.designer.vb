Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsettings))
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.81142!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 86.18858!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.TableLayoutPanelDCS10, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.dgvDevicesGlApp, 1, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS29, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS30, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.TableLayoutPanelDCS8, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS35, 1, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.FlowLayoutPanel3, 1, 6)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblGlobalMessage, 1, 4)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 7
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.988764!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.88764!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.16854!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.8427!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.16854!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.797753!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.921348!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(722, 420)
        Me.TableLayoutPanelDCS7.TabIndex = 3
        '
        'TableLayoutPanelDCS10
        '
        Me.TableLayoutPanelDCS10.ColumnCount = 5
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.84375!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.116549!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.6875!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.21875!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.86901!))
        Me.TableLayoutPanelDCS10.Controls.Add(Me.ComboBox2, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtWanCCode, 2, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS31, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.BtnAddGlobal, 4, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtphnoGlobal, 3, 0)
        Me.TableLayoutPanelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS10.Location = New System.Drawing.Point(102, 3)
        Me.TableLayoutPanelDCS10.Name = "TableLayoutPanelDCS10"
        Me.TableLayoutPanelDCS10.RowCount = 1
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS10.Size = New System.Drawing.Size(617, 31)
        Me.TableLayoutPanelDCS10.TabIndex = 19
        '
        'ComboBox2
        '
        Me.ComboBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(156, 3)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(1, 29)
        Me.ComboBox2.TabIndex = 37
        '
        'txtWanCCode
        '
        Me.txtWanCCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWanCCode.Location = New System.Drawing.Point(162, 3)
        Me.txtWanCCode.Name = "txtWanCCode"
        Me.txtWanCCode.Size = New System.Drawing.Size(53, 29)
        Me.txtWanCCode.TabIndex = 32
        Me.txtWanCCode.Text = "+91"
        '
        'LabelDCS31
        '
        Me.LabelDCS31.AutoSize = True
        Me.LabelDCS31.DisableRightButtonSwap = False
        Me.LabelDCS31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS31.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS31.Name = "LabelDCS31"
        Me.LabelDCS31.SecondaryText = Nothing
        Me.LabelDCS31.Size = New System.Drawing.Size(147, 31)
        Me.LabelDCS31.TabIndex = 36
        Me.LabelDCS31.Text = "Enter Mobile No:"
        Me.LabelDCS31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAddGlobal
        '
        Me.BtnAddGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddGlobal.Enabled = False
        Me.BtnAddGlobal.Location = New System.Drawing.Point(494, 3)
        Me.BtnAddGlobal.Name = "BtnAddGlobal"
        Me.BtnAddGlobal.Size = New System.Drawing.Size(120, 25)
        Me.BtnAddGlobal.TabIndex = 15
        Me.BtnAddGlobal.Text = "Add"
        Me.BtnAddGlobal.UseVisualStyleBackColor = True
        '
        'txtphnoGlobal
        '
        Me.txtphnoGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtphnoGlobal.Location = New System.Drawing.Point(221, 3)
        Me.txtphnoGlobal.Name = "txtphnoGlobal"
        Me.txtphnoGlobal.Size = New System.Drawing.Size(267, 29)
        Me.txtphnoGlobal.TabIndex = 35
        '
        'dgvDevicesGlApp
        '
        Me.dgvDevicesGlApp.AllowUserToAddRows = False
        Me.dgvDevicesGlApp.AllowUserToResizeColumns = False
        Me.dgvDevicesGlApp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDevicesGlApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDevicesGlApp.Location = New System.Drawing.Point(102, 103)
        Me.dgvDevicesGlApp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvDevicesGlApp.Name = "dgvDevicesGlApp"
        Me.dgvDevicesGlApp.RowHeadersVisible = False
        Me.dgvDevicesGlApp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDevicesGlApp.Size = New System.Drawing.Size(617, 269)
        Me.dgvDevicesGlApp.TabIndex = 12
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.BackColor = System.Drawing.Color.BurlyWood
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS29.Location = New System.Drawing.Point(3, 37)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.TableLayoutPanelDCS7.SetRowSpan(Me.LabelDCS29, 3)
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(93, 339)
        Me.LabelDCS29.TabIndex = 2
        Me.LabelDCS29.Text = "Step 2"
        Me.LabelDCS29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.BackColor = System.Drawing.Color.DarkKhaki
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS30.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(93, 37)
        Me.LabelDCS30.TabIndex = 0
        Me.LabelDCS30.Text = "Step 1"
        Me.LabelDCS30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 4
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.42236!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.242236!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.18012!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.buttonCheckGlbAppRegistration, 2, 0)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.LabelDCS32, 0, 0)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(102, 40)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 1
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(617, 35)
        Me.TableLayoutPanelDCS8.TabIndex = 4
        '
        'buttonCheckGlbAppRegistration
        '
        Me.TableLayoutPanelDCS8.SetColumnSpan(Me.buttonCheckGlbAppRegistration, 2)
        Me.buttonCheckGlbAppRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonCheckGlbAppRegistration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonCheckGlbAppRegistration.Location = New System.Drawing.Point(241, 3)
        Me.buttonCheckGlbAppRegistration.Name = "buttonCheckGlbAppRegistration"
        Me.buttonCheckGlbAppRegistration.Size = New System.Drawing.Size(373, 29)
        Me.buttonCheckGlbAppRegistration.TabIndex = 3
        Me.buttonCheckGlbAppRegistration.Text = "   Check Mobiles Registered"
        Me.buttonCheckGlbAppRegistration.UseVisualStyleBackColor = True
        '
        'LabelDCS32
        '
        Me.LabelDCS32.AutoSize = True
        Me.LabelDCS32.DisableRightButtonSwap = False
        Me.LabelDCS32.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelDCS32.Location = New System.Drawing.Point(76, 0)
        Me.LabelDCS32.Name = "LabelDCS32"
        Me.LabelDCS32.SecondaryText = Nothing
        Me.LabelDCS32.Size = New System.Drawing.Size(152, 35)
        Me.LabelDCS32.TabIndex = 5
        Me.LabelDCS32.Text = "Registered Devices"
        Me.LabelDCS32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS35
        '
        Me.LabelDCS35.AutoSize = True
        Me.LabelDCS35.DisableRightButtonSwap = False
        Me.LabelDCS35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS35.Location = New System.Drawing.Point(102, 78)
        Me.LabelDCS35.Name = "LabelDCS35"
        Me.LabelDCS35.SecondaryText = Nothing
        Me.LabelDCS35.Size = New System.Drawing.Size(617, 21)
        Me.LabelDCS35.TabIndex = 9
        Me.LabelDCS35.Text = "Devices Available for Connect Billing APP(Global)"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(102, 407)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(617, 10)
        Me.FlowLayoutPanel3.TabIndex = 13
        '
        'lblGlobalMessage
        '
        Me.lblGlobalMessage.AutoSize = True
        Me.lblGlobalMessage.DisableRightButtonSwap = True
        Me.lblGlobalMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGlobalMessage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlobalMessage.ForeColor = System.Drawing.Color.Maroon
        Me.lblGlobalMessage.Location = New System.Drawing.Point(102, 376)
        Me.lblGlobalMessage.Name = "lblGlobalMessage"
        Me.lblGlobalMessage.SecondaryText = Nothing
        Me.lblGlobalMessage.Size = New System.Drawing.Size(617, 21)
        Me.lblGlobalMessage.TabIndex = 34
        Me.lblGlobalMessage.Text = "Service  running successfully."
        Me.lblGlobalMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGlobalMessage.Visible = False
        '
        'tbBackup
        '
        Me.tbBackup.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.tbBackup.Location = New System.Drawing.Point(4, 30)
        Me.tbBackup.Name = "tbBackup"
        Me.tbBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.tbBackup.Size = New System.Drawing.Size(1003, 461)
        Me.tbBackup.TabIndex = 10
        Me.tbBackup.Text = "Backup"
        Me.tbBackup.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 4
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.9499!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.9499!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.21376!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.88644!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.chkAutobackup, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS11, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cboBackupInterval, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS12, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS13, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS14, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS15, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtBackupPath1, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtBackupPath2, 1, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtBackupPath3, 1, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtBackupPath4, 1, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnbrowsebackup1, 3, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnbrowsebackup2, 3, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnbrowsebackup3, 3, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnbrowsebackup4, 3, 5)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 7
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.34651!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.329321!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 71.32417!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(997, 455)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'chkAutobackup
        '
        Me.chkAutobackup.AutoSize = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.chkAutobackup, 2)
        Me.chkAutobackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutobackup.Location = New System.Drawing.Point(3, 3)
        Me.chkAutobackup.Name = "chkAutobackup"
        Me.chkAutobackup.Size = New System.Drawing.Size(490, 47)
        Me.chkAutobackup.TabIndex = 0
        Me.chkAutobackup.Text = "Prompt Backup Database on Exiting Application"
        Me.chkAutobackup.UseVisualStyleBackColor = True
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS11.Location = New System.Drawing.Point(3, 53)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(242, 25)
        Me.LabelDCS11.TabIndex = 1
        Me.LabelDCS11.Text = "Backup Interval"
        Me.LabelDCS11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBackupInterval
        '
        Me.cboBackupInterval.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboBackupInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBackupInterval.FocusBackColor = System.Drawing.Color.White
        Me.cboBackupInterval.FocusForeColor = System.Drawing.Color.Black
        Me.cboBackupInterval.FormattingEnabled = True
        Me.cboBackupInterval.Items.AddRange(New Object() {"<None>", "Daily", "TwoDaysBlock", "FourDaysBlock", "SevenDaysBlock", "FifteenDaysBlock"})
        Me.cboBackupInterval.Location = New System.Drawing.Point(251, 56)
        Me.cboBackupInterval.Name = "cboBackupInterval"
        Me.cboBackupInterval.Size = New System.Drawing.Size(242, 29)
        Me.cboBackupInterval.StrictItemSelect = False
        Me.cboBackupInterval.SuppressNavigation = False
        Me.cboBackupInterval.TabIndex = 2
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 78)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(242, 45)
        Me.LabelDCS12.TabIndex = 3
        Me.LabelDCS12.Text = "Backup Path 1"
        Me.LabelDCS12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS13.Location = New System.Drawing.Point(3, 123)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(242, 45)
        Me.LabelDCS13.TabIndex = 4
        Me.LabelDCS13.Text = "Backup Path 2"
        Me.LabelDCS13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS14.Location = New System.Drawing.Point(3, 168)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(242, 45)
        Me.LabelDCS14.TabIndex = 5
        Me.LabelDCS14.Text = "Backup Path 3"
        Me.LabelDCS14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelDCS15
        '
        Me.LabelDCS15.AutoSize = True
        Me.LabelDCS15.DisableRightButtonSwap = False
        Me.LabelDCS15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS15.Location = New System.Drawing.Point(3, 213)
        Me.LabelDCS15.Name = "LabelDCS15"
        Me.LabelDCS15.SecondaryText = Nothing
        Me.LabelDCS15.Size = New System.Drawing.Size(242, 45)
        Me.LabelDCS15.TabIndex = 6
        Me.LabelDCS15.Text = "Backup Path 4"
        Me.LabelDCS15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBackupPath1
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtBackupPath1, 2)
        Me.txtBackupPath1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtBackupPath1.DecimalPlaces = 0
        Me.txtBackupPath1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBackupPath1.FocusBackColor = System.Drawing.Color.White
        Me.txtBackupPath1.FocusForeColor = System.Drawing.Color.Black
        Me.txtBackupPath1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBackupPath1.ForeColor = System.Drawing.Color.Silver
        Me.txtBackupPath1.InlineText = Nothing
        Me.txtBackupPath1.IsNegativeAllowed = False
        Me.txtBackupPath1.Location = New System.Drawing.Point(251, 81)
        Me.txtBackupPath1.MaxLines = 0R
        Me.txtBackupPath1.MaxValue = 0R
        Me.txtBackupPath1.MinValue = 0R
        Me.txtBackupPath1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBackupPath1.Name = "txtBackupPath1"
        Me.txtBackupPath1.ShowSearchButton = False
        Me.txtBackupPath1.Size = New System.Drawing.Size(642, 30)
        Me.txtBackupPath1.SuppressNavigation = False
        Me.txtBackupPath1.TabIndex = 7
        Me.txtBackupPath1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtBackupPath2
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtBackupPath2, 2)
        Me.txtBackupPath2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtBackupPath2.DecimalPlaces = 0
        Me.txtBackupPath2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBackupPath2.FocusBackColor = System.Drawing.Color.White
        Me.txtBackupPath2.FocusForeColor = System.Drawing.Color.Black
        Me.txtBackupPath2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBackupPath2.ForeColor = System.Drawing.Color.Silver
        Me.txtBackupPath2.InlineText = Nothing
        Me.txtBackupPath2.IsNegativeAllowed = False
        Me.txtBackupPath2.Location = New System.Drawing.Point(251, 126)
        Me.txtBackupPath2.MaxLines = 0R
        Me.txtBackupPath2.MaxValue = 0R
        Me.txtBackupPath2.MinValue = 0R
        Me.txtBackupPath2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBackupPath2.Name = "txtBackupPath2"
        Me.txtBackupPath2.ShowSearchButton = False
        Me.txtBackupPath2.Size = New System.Drawing.Size(642, 30)
        Me.txtBackupPath2.SuppressNavigation = False
        Me.txtBackupPath2.TabIndex = 8
        Me.txtBackupPath2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtBackupPath3
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtBackupPath3, 2)
        Me.txtBackupPath3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtBackupPath3.DecimalPlaces = 0
        Me.txtBackupPath3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBackupPath3.FocusBackColor = System.Drawing.Color.White
        Me.txtBackupPath3.FocusForeColor = System.Drawing.Color.Black
        Me.txtBackupPath3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBackupPath3.ForeColor = System.Drawing.Color.Silver
        Me.txtBackupPath3.InlineText = Nothing
        Me.txtBackupPath3.IsNegativeAllowed = False
        Me.txtBackupPath3.Location = New System.Drawing.Point(251, 171)
        Me.txtBackupPath3.MaxLines = 0R
        Me.txtBackupPath3.MaxValue = 0R
        Me.txtBackupPath3.MinValue = 0R
        Me.txtBackupPath3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBackupPath3.Name = "txtBackupPath3"
        Me.txtBackupPath3.ShowSearchButton = False
        Me.txtBackupPath3.Size = New System.Drawing.Size(642, 30)
        Me.txtBackupPath3.SuppressNavigation = False
        Me.txtBackupPath3.TabIndex = 9
        Me.txtBackupPath3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtBackupPath4
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtBackupPath4, 2)
        Me.txtBackupPath4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtBackupPath4.DecimalPlaces = 0
        Me.txtBackupPath4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBackupPath4.FocusBackColor = System.Drawing.Color.White
        Me.txtBackupPath4.FocusForeColor = System.Drawing.Color.Black
        Me.txtBackupPath4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBackupPath4.ForeColor = System.Drawing.Color.Silver
        Me.txtBackupPath4.InlineText = Nothing
        Me.txtBackupPath4.IsNegativeAllowed = False
        Me.txtBackupPath4.Location = New System.Drawing.Point(251, 216)
        Me.txtBackupPath4.MaxLines = 0R
        Me.txtBackupPath4.MaxValue = 0R
        Me.txtBackupPath4.MinValue = 0R
        Me.txtBackupPath4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBackupPath4.Name = "txtBackupPath4"
        Me.txtBackupPath4.ShowSearchButton = False
        Me.txtBackupPath4.Size = New System.Drawing.Size(642, 30)
        Me.txtBackupPath4.SuppressNavigation = False
        Me.txtBackupPath4.TabIndex = 10
        Me.txtBackupPath4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'btnbrowsebackup1
        '
        Me.btnbrowsebackup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnbrowsebackup1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbrowsebackup1.Image = CType(resources.GetObject("btnbrowsebackup1.Image"), System.Drawing.Image)
        Me.btnbrowsebackup1.Location = New System.Drawing.Point(899, 81)
        Me.btnbrowsebackup1.Name = "btnbrowsebackup1"
        Me.btnbrowsebackup1.Size = New System.Drawing.Size(95, 39)
        Me.btnbrowsebackup1.TabIndex = 11
        Me.btnbrowsebackup1.UseVisualStyleBackColor = True
        '
        'btnbrowsebackup2
        '
        Me.btnbrowsebackup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnbrowsebackup2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbrowsebackup2.Image = CType(resources.GetObject("btnbrowsebackup2.Image"), System.Drawing.Image)
        Me.btnbrowsebackup2.Location = New System.Drawing.Point(899, 126)
        Me.btnbrowsebackup2.Name = "btnbrowsebackup2"
        Me.btnbrowsebackup2.Size = New System.Drawing.Size(95, 39)
        Me.btnbrowsebackup2.TabIndex = 12
        Me.btnbrowsebackup2.UseVisualStyleBackColor = True
        '
        'btnbrowsebackup3
        '
        Me.btnbrowsebackup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnbrowsebackup3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbrowsebackup3.Image = CType(resources.GetObject("btnbrowsebackup3.Image"), System.Drawing.Image)
        Me.btnbrowsebackup3.Location = New System.Drawing.Point(899, 171)
        Me.btnbrowsebackup3.Name = "btnbrowsebackup3"
        Me.btnbrowsebackup3.Size = New System.Drawing.Size(95, 39)
        Me.btnbrowsebackup3.TabIndex = 13
        Me.btnbrowsebackup3.UseVisualStyleBackColor = True
        '
        'btnbrowsebackup4
        '
        Me.btnbrowsebackup4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnbrowsebackup4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnbrowsebackup4.Image = CType(resources.GetObject("btnbrowsebackup4.Image"), System.Drawing.Image)
        Me.btnbrowsebackup4.Location = New System.Drawing.Point(899, 216)
        Me.btnbrowsebackup4.Name = "btnbrowsebackup4"
        Me.btnbrowsebackup4.Size = New System.Drawing.Size(95, 39)
        Me.btnbrowsebackup4.TabIndex = 14
        Me.btnbrowsebackup4.UseVisualStyleBackColor = True
        '
        'tbEinvoice
        '
        Me.tbEinvoice.Controls.Add(Me.TableLayoutPanelDCS12)
        Me.tbEinvoice.Location = New System.Drawing.Point(4, 30)
        Me.tbEinvoice.Name = "tbEinvoice"
        Me.tbEinvoice.Size = New System.Drawing.Size(1003, 461)
        Me.tbEinvoice.TabIndex = 13
        Me.tbEinvoice.Text = "Einvoice AutoUpload"
        Me.tbEinvoice.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS12
        '
        Me.TableLayoutPanelDCS12.ColumnCount = 2
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.70518!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.29482!))
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LinkLabel2, 1, 2)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txtgspapppwd, 0, 11)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txtgspappid, 0, 9)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS37, 0, 10)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS38, 0, 8)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS39, 0, 6)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txteinvoiceusername, 0, 3)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txteinvoicecredentials, 0, 7)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.TxtEinvoiceUrl, 0, 1)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS40, 0, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txteinvoicepassword, 0, 5)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS41, 0, 4)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.Button1, 1, 11)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.LabelDCS42, 0, 2)
        Me.TableLayoutPanelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS12.Name = "TableLayoutPanelDCS12"
        Me.TableLayoutPanelDCS12.RowCount = 14
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TableLayoutPanelDCS12.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanelDCS12.TabIndex = 11
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LinkLabel2.Location = New System.Drawing.Point(742, 73)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(258, 23)
        Me.LinkLabel2.TabIndex = 87
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "https://einvoice1.gst.gov.in/"
        '
        'txtgspapppwd
        '
        Me.txtgspapppwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtgspapppwd.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtgspapppwd.DecimalPlaces = 0
        Me.txtgspapppwd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtgspapppwd.FocusBackColor = System.Drawing.Color.White
        Me.txtgspapppwd.FocusForeColor = System.Drawing.Color.Black
        Me.txtgspapppwd.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtgspapppwd.ForeColor = System.Drawing.Color.Silver
        Me.txtgspapppwd.InlineText = Nothing
        Me.txtgspapppwd.IsNegativeAllowed = False
        Me.txtgspapppwd.Location = New System.Drawing.Point(3, 355)
        Me.txtgspapppwd.MaxLines = 0R
        Me.txtgspapppwd.MaxValue = 0R
        Me.txtgspapppwd.MinValue = 0R
        Me.txtgspapppwd.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtgspapppwd.Name = "txtgspapppwd"
        Me.txtgspapppwd.ShowSearchButton = False
        Me.txtgspapppwd.Size = New System.Drawing.Size(733, 30)
        Me.txtgspapppwd.SuppressNavigation = False
        Me.txtgspapppwd.TabIndex = 86
        Me.txtgspapppwd.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtgspappid
        '
        Me.txtgspappid.BackColor = System.Drawing.SystemColors.Window
        Me.txtgspappid.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtgspappid.DecimalPlaces = 0
        Me.txtgspappid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtgspappid.FocusBackColor = System.Drawing.Color.White
        Me.txtgspappid.FocusForeColor = System.Drawing.Color.Black
        Me.txtgspappid.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtgspappid.ForeColor = System.Drawing.Color.Silver
        Me.txtgspappid.InlineText = Nothing
        Me.txtgspappid.IsNegativeAllowed = False
        Me.txtgspappid.Location = New System.Drawing.Point(3, 291)
        Me.txtgspappid.MaxLines = 0R
        Me.txtgspappid.MaxValue = 0R
        Me.txtgspappid.MinValue = 0R
        Me.txtgspappid.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtgspappid.Name = "txtgspappid"
        Me.txtgspappid.ShowSearchButton = False
        Me.txtgspappid.Size = New System.Drawing.Size(733, 30)
        Me.txtgspappid.SuppressNavigation = False
        Me.txtgspappid.TabIndex = 85
        Me.txtgspappid.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'LabelDCS37
        '
        Me.LabelDCS37.AutoSize = True
        Me.LabelDCS37.DisableRightButtonSwap = False
        Me.LabelDCS37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS37.Location = New System.Drawing.Point(3, 320)
        Me.LabelDCS37.Name = "LabelDCS37"
        Me.LabelDCS37.SecondaryText = Nothing
        Me.LabelDCS37.Size = New System.Drawing.Size(733, 32)
        Me.LabelDCS37.TabIndex = 84
        Me.LabelDCS37.Text = "Client secret Password(Recieved on E mail)"
        '
        'LabelDCS38
        '
        Me.LabelDCS38.AutoSize = True
        Me.LabelDCS38.DisableRightButtonSwap = False
        Me.LabelDCS38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS38.Location = New System.Drawing.Point(3, 256)
        Me.LabelDCS38.Name = "LabelDCS38"
        Me.LabelDCS38.SecondaryText = Nothing
        Me.LabelDCS38.Size = New System.Drawing.Size(733, 32)
        Me.LabelDCS38.TabIndex = 82
        Me.LabelDCS38.Text = "Client Secret Id(Recieved on E mail)"
        '
        'LabelDCS39
        '
        Me.LabelDCS39.AutoSize = True
        Me.LabelDCS39.DisableRightButtonSwap = False
        Me.LabelDCS39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS39.Location = New System.Drawing.Point(3, 192)
        Me.LabelDCS39.Name = "LabelDCS39"
        Me.LabelDCS39.SecondaryText = Nothing
        Me.LabelDCS39.Size = New System.Drawing.Size(733, 32)
        Me.LabelDCS39.TabIndex = 81
        Me.LabelDCS39.Text = "EInvoice Credentials (If Expired Renew with your clientid recieved on e mail)"
        '
        'txteinvoiceusername
        '
        Me.txteinvoiceusername.BackColor = System.Drawing.SystemColors.Window
        Me.txteinvoiceusername.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txteinvoiceusername.DecimalPlaces = 0
        Me.txteinvoiceusername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoiceusername.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoiceusername.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoiceusername.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txteinvoiceusername.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoiceusername.InlineText = Nothing
        Me.txteinvoiceusername.IsNegativeAllowed = False
        Me.txteinvoiceusername.Location = New System.Drawing.Point(3, 99)
        Me.txteinvoiceusername.MaxLines = 0R
        Me.txteinvoiceusername.MaxValue = 0R
        Me.txteinvoiceusername.MinValue = 0R
        Me.txteinvoiceusername.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txteinvoiceusername.Name = "txteinvoiceusername"
        Me.txteinvoiceusername.ShowSearchButton = False
        Me.txteinvoiceusername.Size = New System.Drawing.Size(733, 30)
        Me.txteinvoiceusername.SuppressNavigation = False
        Me.txteinvoiceusername.TabIndex = 20
        Me.txteinvoiceusername.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txteinvoicecredentials
        '
        Me.txteinvoicecredentials.BackColor = System.Drawing.SystemColors.Window
        Me.txteinvoicecredentials.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txteinvoicecredentials.DecimalPlaces = 0
        Me.txteinvoicecredentials.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoicecredentials.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoicecredentials.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoicecredentials.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txteinvoicecredentials.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoicecredentials.InlineText = Nothing
        Me.txteinvoicecredentials.IsNegativeAllowed = False
        Me.txteinvoicecredentials.Location = New System.Drawing.Point(3, 227)
        Me.txteinvoicecredentials.MaxLines = 0R
        Me.txteinvoicecredentials.MaxValue = 0R
        Me.txteinvoicecredentials.MinValue = 0R
        Me.txteinvoicecredentials.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txteinvoicecredentials.Name = "txteinvoicecredentials"
        Me.txteinvoicecredentials.ShowSearchButton = False
        Me.txteinvoicecredentials.Size = New System.Drawing.Size(733, 30)
        Me.txteinvoicecredentials.SuppressNavigation = False
        Me.txteinvoicecredentials.TabIndex = 19
        Me.txteinvoicecredentials.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'TxtEinvoiceUrl
        '
        Me.TxtEinvoiceUrl.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEinvoiceUrl.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TxtEinvoiceUrl.DecimalPlaces = 0
        Me.TxtEinvoiceUrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtEinvoiceUrl.FocusBackColor = System.Drawing.Color.White
        Me.TxtEinvoiceUrl.FocusForeColor = System.Drawing.Color.Black
        Me.TxtEinvoiceUrl.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtEinvoiceUrl.ForeColor = System.Drawing.Color.Silver
        Me.TxtEinvoiceUrl.InlineText = Nothing
        Me.TxtEinvoiceUrl.IsNegativeAllowed = False
        Me.TxtEinvoiceUrl.Location = New System.Drawing.Point(3, 35)
        Me.TxtEinvoiceUrl.MaxLines = 0R
        Me.TxtEinvoiceUrl.MaxValue = 0R
        Me.TxtEinvoiceUrl.MinValue = 0R
        Me.TxtEinvoiceUrl.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtEinvoiceUrl.Name = "TxtEinvoiceUrl"
        Me.TxtEinvoiceUrl.ShowSearchButton = False
        Me.TxtEinvoiceUrl.Size = New System.Drawing.Size(733, 30)
        Me.TxtEinvoiceUrl.SuppressNavigation = False
        Me.TxtEinvoiceUrl.TabIndex = 18
        Me.TxtEinvoiceUrl.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'LabelDCS40
        '
        Me.LabelDCS40.AutoSize = True
        Me.LabelDCS40.DisableRightButtonSwap = False
        Me.LabelDCS40.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS40.Location = New System.Drawing.Point(3, 9)
        Me.LabelDCS40.Name = "LabelDCS40"
        Me.LabelDCS40.SecondaryText = Nothing
        Me.LabelDCS40.Size = New System.Drawing.Size(733, 23)
        Me.LabelDCS40.TabIndex = 0
        Me.LabelDCS40.Text = "Einvoice AutoUpload Url  (Provided by InvBiz or GSP) :"
        '
        'txteinvoicepassword
        '
        Me.txteinvoicepassword.BackColor = System.Drawing.SystemColors.Window
        Me.txteinvoicepassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txteinvoicepassword.DecimalPlaces = 0
        Me.txteinvoicepassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txteinvoicepassword.FocusBackColor = System.Drawing.Color.White
        Me.txteinvoicepassword.FocusForeColor = System.Drawing.Color.Black
        Me.txteinvoicepassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txteinvoicepassword.ForeColor = System.Drawing.Color.Silver
        Me.txteinvoicepassword.InlineText = Nothing
        Me.txteinvoicepassword.IsNegativeAllowed = False
        Me.txteinvoicepassword.Location = New System.Drawing.Point(3, 163)
        Me.txteinvoicepassword.MaxLines = 0R
        Me.txteinvoicepassword.MaxValue = 0R
        Me.txteinvoicepassword.MinValue = 0R
        Me.txteinvoicepassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txteinvoicepassword.Name = "txteinvoicepassword"
        Me.txteinvoicepassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txteinvoicepassword.ShowSearchButton = False
        Me.txteinvoicepassword.Size = New System.Drawing.Size(733, 30)
        Me.txteinvoicepassword.SuppressNavigation = False
        Me.txteinvoicepassword.TabIndex = 2
        Me.txteinvoicepassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'LabelDCS41
        '
        Me.LabelDCS41.AutoSize = True
        Me.LabelDCS41.DisableRightButtonSwap = False
        Me.LabelDCS41.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS41.Location = New System.Drawing.Point(3, 137)
        Me.LabelDCS41.Name = "LabelDCS41"
        Me.LabelDCS41.SecondaryText = Nothing
        Me.LabelDCS41.Size = New System.Drawing.Size(733, 23)
        Me.LabelDCS41.TabIndex = 10
        Me.LabelDCS41.Text = "E Invoice Password (While You Create on Register GSP)"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(742, 355)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(258, 26)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Renew Credentials"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelDCS42
        '
        Me.LabelDCS42.AutoSize = True
        Me.LabelDCS42.DisableRightButtonSwap = False
        Me.LabelDCS42.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS42.Location = New System.Drawing.Point(3, 73)
        Me.LabelDCS42.Name = "LabelDCS42"
        Me.LabelDCS42.SecondaryText = Nothing
        Me.LabelDCS42.Size = New System.Drawing.Size(733, 23)
        Me.LabelDCS42.TabIndex = 12
        Me.LabelDCS42.Text = "EInvoice UserName(While You create on Register GSP In GST Site)  Login to Registe" &
    "r GSP"
        '
        'lblApplicationSettings
        '
        Me.lblApplicationSettings.AutoSize = True
        Me.lblApplicationSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicationSettings.DisableRightButtonSwap = False
        Me.lblApplicationSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblApplicationSettings.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationSettings.Location = New System.Drawing.Point(3, 0)
        Me.lblApplicationSettings.Name = "lblApplicationSettings"
        Me.lblApplicationSettings.SecondaryText = Nothing
        Me.lblApplicationSettings.Size = New System.Drawing.Size(348, 46)
        Me.lblApplicationSettings.TabIndex = 1
        Me.lblApplicationSettings.Text = "Application Settings"
        '
        'btnUninstallService
        '
        Me.btnUninstallService.Location = New System.Drawing.Point(357, 550)
        Me.btnUninstallService.Name = "btnUninstallService"
        Me.btnUninstallService.Size = New System.Drawing.Size(127, 14)
        Me.btnUninstallService.TabIndex = 14
        Me.btnUninstallService.Text = "Un Install Service"
        Me.btnUninstallService.UseVisualStyleBackColor = True

    End Sub

End Class
