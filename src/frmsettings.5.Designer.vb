Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsettings))
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "Password of E Mail"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.txtEmailIDToSentMaills.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailIDToSentMaills.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Test
        Me.txtEmailIDToSentMaills.DecimalPlaces = 0
        Me.txtEmailIDToSentMaills.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmailIDToSentMaills.FocusBackColor = System.Drawing.Color.White
        Me.txtEmailIDToSentMaills.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmailIDToSentMaills.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmailIDToSentMaills.ForeColor = System.Drawing.Color.Silver
        Me.txtEmailIDToSentMaills.InlineText = "Enter your Email ID"
        Me.txtEmailIDToSentMaills.IsNegativeAllowed = False
        Me.txtEmailIDToSentMaills.Location = New System.Drawing.Point(3, 69)
        Me.txtEmailIDToSentMaills.MaxLines = 0R
        Me.txtEmailIDToSentMaills.MaxValue = 0R
        Me.txtEmailIDToSentMaills.MinValue = 0R
        Me.txtEmailIDToSentMaills.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmailIDToSentMaills.Name = "txtEmailIDToSentMaills"
        Me.txtEmailIDToSentMaills.ShowSearchButton = False
        Me.txtEmailIDToSentMaills.Size = New System.Drawing.Size(997, 30)
        Me.txtEmailIDToSentMaills.SuppressNavigation = False
        Me.txtEmailIDToSentMaills.TabIndex = 1
        Me.txtEmailIDToSentMaills.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEmailIDToSentMaills.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'txtPasswordofEmail
        '
        Me.txtPasswordofEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswordofEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtPasswordofEmail.DecimalPlaces = 0
        Me.txtPasswordofEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPasswordofEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtPasswordofEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtPasswordofEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPasswordofEmail.ForeColor = System.Drawing.Color.Silver
        Me.txtPasswordofEmail.InlineText = "Enter your Email password"
        Me.txtPasswordofEmail.IsNegativeAllowed = False
        Me.txtPasswordofEmail.Location = New System.Drawing.Point(3, 135)
        Me.txtPasswordofEmail.MaxLines = 0R
        Me.txtPasswordofEmail.MaxValue = 0R
        Me.txtPasswordofEmail.MinValue = 0R
        Me.txtPasswordofEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPasswordofEmail.Name = "txtPasswordofEmail"
        Me.txtPasswordofEmail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswordofEmail.ShowSearchButton = False
        Me.txtPasswordofEmail.Size = New System.Drawing.Size(997, 30)
        Me.txtPasswordofEmail.SuppressNavigation = False
        Me.txtPasswordofEmail.TabIndex = 2
        Me.txtPasswordofEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPasswordofEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'lblSignature
        '
        Me.lblSignature.AutoSize = True
        Me.lblSignature.BackColor = System.Drawing.Color.Black
        Me.lblSignature.DisableRightButtonSwap = False
        Me.lblSignature.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSignature.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignature.ForeColor = System.Drawing.Color.White
        Me.lblSignature.Location = New System.Drawing.Point(3, 166)
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.SecondaryText = Nothing
        Me.lblSignature.Size = New System.Drawing.Size(997, 32)
        Me.lblSignature.TabIndex = 5
        Me.lblSignature.Text = "Google Drive Version 3 ( API integration)"
        '
        'lblBody
        '
        Me.lblBody.AutoSize = True
        Me.lblBody.DisableRightButtonSwap = False
        Me.lblBody.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBody.Location = New System.Drawing.Point(3, 208)
        Me.lblBody.Name = "lblBody"
        Me.lblBody.SecondaryText = Nothing
        Me.lblBody.Size = New System.Drawing.Size(997, 23)
        Me.lblBody.TabIndex = 6
        Me.lblBody.Text = "API Client ID"
        '
        'txtAPIClientID
        '
        Me.txtAPIClientID.BackColor = System.Drawing.SystemColors.Window
        Me.txtAPIClientID.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtAPIClientID.DecimalPlaces = 0
        Me.txtAPIClientID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAPIClientID.FocusBackColor = System.Drawing.Color.White
        Me.txtAPIClientID.FocusForeColor = System.Drawing.Color.Black
        Me.txtAPIClientID.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAPIClientID.ForeColor = System.Drawing.Color.Silver
        Me.txtAPIClientID.InlineText = "Google Drive API ClientID"
        Me.txtAPIClientID.IsNegativeAllowed = False
        Me.txtAPIClientID.Location = New System.Drawing.Point(3, 234)
        Me.txtAPIClientID.MaxLines = 0R
        Me.txtAPIClientID.MaxValue = 0R
        Me.txtAPIClientID.MinValue = 0R
        Me.txtAPIClientID.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAPIClientID.Name = "txtAPIClientID"
        Me.txtAPIClientID.ShowSearchButton = False
        Me.txtAPIClientID.Size = New System.Drawing.Size(997, 30)
        Me.txtAPIClientID.SuppressNavigation = False
        Me.txtAPIClientID.TabIndex = 7
        Me.txtAPIClientID.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 274)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(997, 23)
        Me.LabelDCS2.TabIndex = 8
        Me.LabelDCS2.Text = "Secret Key"
        '
        'txtSecretKey
        '
        Me.txtSecretKey.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecretKey.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String
        Me.txtSecretKey.DecimalPlaces = 0
        Me.txtSecretKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSecretKey.FocusBackColor = System.Drawing.Color.White
        Me.txtSecretKey.FocusForeColor = System.Drawing.Color.Black
        Me.txtSecretKey.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSecretKey.ForeColor = System.Drawing.Color.Silver
        Me.txtSecretKey.InlineText = "Google Drive API Secret Key"
        Me.txtSecretKey.IsNegativeAllowed = False
        Me.txtSecretKey.Location = New System.Drawing.Point(3, 300)
        Me.txtSecretKey.MaxLines = 0R
        Me.txtSecretKey.MaxValue = 0R
        Me.txtSecretKey.MinValue = 0R
        Me.txtSecretKey.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSecretKey.Name = "txtSecretKey"
        Me.txtSecretKey.ShowSearchButton = False
        Me.txtSecretKey.Size = New System.Drawing.Size(997, 30)
        Me.txtSecretKey.SuppressNavigation = False
        Me.txtSecretKey.TabIndex = 9
        Me.txtSecretKey.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'linkYOutube
        '
        Me.linkYOutube.AutoSize = True
        Me.linkYOutube.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.linkYOutube.Location = New System.Drawing.Point(3, 438)
        Me.linkYOutube.Name = "linkYOutube"
        Me.linkYOutube.Size = New System.Drawing.Size(997, 23)
        Me.linkYOutube.TabIndex = 10
        Me.linkYOutube.TabStop = True
        Me.linkYOutube.Text = "Tutorial ( how to set Rest API Google Drive)"
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 330)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(997, 88)
        Me.LabelDCS3.TabIndex = 11
        Me.LabelDCS3.Text = resources.GetString("LabelDCS3.Text")
        '
        'MobileApp
        '
        Me.MobileApp.Controls.Add(Me.TabControl1)
        Me.MobileApp.Location = New System.Drawing.Point(4, 30)
        Me.MobileApp.Name = "MobileApp"
        Me.MobileApp.Size = New System.Drawing.Size(1003, 461)
        Me.MobileApp.TabIndex = 14
        Me.MobileApp.Text = "Mobile App"
        Me.MobileApp.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1003, 461)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage12
        '
        Me.TabPage12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage12.Controls.Add(Me.chkStock)
        Me.TabPage12.Controls.Add(Me.LabelDCS8)
        Me.TabPage12.Controls.Add(Me.LabelDCS20)
        Me.TabPage12.Controls.Add(Me.cmbRptContrycode)
        Me.TabPage12.Controls.Add(Me.pbQrCodeImgRpt)
        Me.TabPage12.Controls.Add(Me.tlpMobileApp)
        Me.TabPage12.Controls.Add(Me.tgsCloudSettings)
        Me.TabPage12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage12.Location = New System.Drawing.Point(4, 33)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(995, 424)
        Me.TabPage12.TabIndex = 12
        Me.TabPage12.Text = "Reporting APP"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'chkStock
        '
        Me.chkStock.AutoSize = True
        Me.chkStock.Location = New System.Drawing.Point(904, 284)
        Me.chkStock.Name = "chkStock"
        Me.chkStock.Size = New System.Drawing.Size(18, 17)
        Me.chkStock.TabIndex = 35
        Me.chkStock.UseVisualStyleBackColor = True
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Location = New System.Drawing.Point(724, 278)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(174, 23)
        Me.LabelDCS8.TabIndex = 34
        Me.LabelDCS8.Text = "Disable Stock Upload:"
        Me.LabelDCS8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS20
        '
        Me.LabelDCS20.AutoSize = True
        Me.LabelDCS20.DisableRightButtonSwap = False
        Me.LabelDCS20.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS20.Location = New System.Drawing.Point(708, 0)
        Me.LabelDCS20.Name = "LabelDCS20"
        Me.LabelDCS20.SecondaryText = Nothing
        Me.LabelDCS20.Size = New System.Drawing.Size(0, 23)
        Me.LabelDCS20.TabIndex = 11
        Me.LabelDCS20.Visible = False
        '
        'cmbRptContrycode
        '
        Me.cmbRptContrycode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRptContrycode.FormattingEnabled = True
        Me.cmbRptContrycode.Location = New System.Drawing.Point(764, 353)
        Me.cmbRptContrycode.Name = "cmbRptContrycode"
        Me.cmbRptContrycode.Size = New System.Drawing.Size(64, 29)
        Me.cmbRptContrycode.TabIndex = 33
        Me.cmbRptContrycode.Visible = False
        '
        'pbQrCodeImgRpt
        '
        Me.pbQrCodeImgRpt.Image = My.Resources.Resources.RptAppDemoQrcode
        Me.pbQrCodeImgRpt.Location = New System.Drawing.Point(708, -2)
        Me.pbQrCodeImgRpt.Name = "pbQrCodeImgRpt"
        Me.pbQrCodeImgRpt.Size = New System.Drawing.Size(288, 262)
        Me.pbQrCodeImgRpt.TabIndex = 10
        Me.pbQrCodeImgRpt.TabStop = False
        Me.pbQrCodeImgRpt.WaitOnLoad = True
        '
        'tlpMobileApp
        '
        Me.tlpMobileApp.ColumnCount = 2
        Me.tlpMobileApp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.81142!))
        Me.tlpMobileApp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 86.18858!))
        Me.tlpMobileApp.Controls.Add(Me.TableLayoutPanelDCS11, 1, 0)
        Me.tlpMobileApp.Controls.Add(Me.dgvDevices, 1, 3)
        Me.tlpMobileApp.Controls.Add(Me.lblStep2, 0, 1)
        Me.tlpMobileApp.Controls.Add(Me.lblStep1, 0, 0)
        Me.tlpMobileApp.Controls.Add(Me.TableLayoutPanelDCS3, 1, 1)
        Me.tlpMobileApp.Controls.Add(Me.LabelDCS10, 1, 2)
        Me.tlpMobileApp.Controls.Add(Me.lblReportingMessage, 1, 6)
        Me.tlpMobileApp.Dock = System.Windows.Forms.DockStyle.Left
        Me.tlpMobileApp.Location = New System.Drawing.Point(0, 0)
        Me.tlpMobileApp.Name = "tlpMobileApp"
        Me.tlpMobileApp.RowCount = 8
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.986975!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.900131!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.427703!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 63.34842!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.809955!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.814059!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.033001!))
        Me.tlpMobileApp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.tlpMobileApp.Size = New System.Drawing.Size(708, 420)
        Me.tlpMobileApp.TabIndex = 1
        '
        'TableLayoutPanelDCS11
        '
        Me.TableLayoutPanelDCS11.ColumnCount = 5
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.12397!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.57025!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.42149!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.88814!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.81714!))
        Me.TableLayoutPanelDCS11.Controls.Add(Me.txtRpCCode, 1, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.LabelDCS36, 0, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.TxtPhnoRptApp, 2, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.BtnAddRptApp, 3, 0)
        Me.TableLayoutPanelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS11.Location = New System.Drawing.Point(100, 3)
        Me.TableLayoutPanelDCS11.Name = "TableLayoutPanelDCS11"
        Me.TableLayoutPanelDCS11.RowCount = 1
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS11.Size = New System.Drawing.Size(605, 35)
        Me.TableLayoutPanelDCS11.TabIndex = 16
        '
        'txtRpCCode
        '
        Me.txtRpCCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRpCCode.Location = New System.Drawing.Point(155, 3)
        Me.txtRpCCode.Name = "txtRpCCode"
        Me.txtRpCCode.Size = New System.Drawing.Size(64, 29)
        Me.txtRpCCode.TabIndex = 31
        Me.txtRpCCode.Text = "91"
        '
        'LabelDCS36
        '
        Me.LabelDCS36.AutoSize = True
        Me.LabelDCS36.DisableRightButtonSwap = False
        Me.LabelDCS36.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS36.Name = "LabelDCS36"
        Me.LabelDCS36.SecondaryText = Nothing
        Me.LabelDCS36.Size = New System.Drawing.Size(139, 23)
        Me.LabelDCS36.TabIndex = 32
        Me.LabelDCS36.Text = "Enter Mobile No:"
        Me.LabelDCS36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPhnoRptApp
        '
        Me.TxtPhnoRptApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPhnoRptApp.Location = New System.Drawing.Point(225, 3)
        Me.TxtPhnoRptApp.Name = "TxtPhnoRptApp"
        Me.TxtPhnoRptApp.Size = New System.Drawing.Size(172, 29)
        Me.TxtPhnoRptApp.TabIndex = 9
        '
        'BtnAddRptApp
        '
        Me.BtnAddRptApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddRptApp.Enabled = False
        Me.BtnAddRptApp.Location = New System.Drawing.Point(403, 3)
        Me.BtnAddRptApp.Name = "BtnAddRptApp"
        Me.BtnAddRptApp.Size = New System.Drawing.Size(102, 29)
        Me.BtnAddRptApp.TabIndex = 28
        Me.BtnAddRptApp.Text = "Add"
        Me.BtnAddRptApp.UseVisualStyleBackColor = True
        '
        'dgvDevices
        '
        Me.dgvDevices.AllowUserToAddRows = False
        Me.dgvDevices.AllowUserToResizeColumns = False
        Me.dgvDevices.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDevices.Location = New System.Drawing.Point(100, 108)
        Me.dgvDevices.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvDevices.Name = "dgvDevices"
        Me.dgvDevices.RowHeadersVisible = False
        Me.dgvDevices.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDevices.Size = New System.Drawing.Size(605, 256)
        Me.dgvDevices.TabIndex = 12
        '
        'lblStep2
        '
        Me.lblStep2.AutoSize = True
        Me.lblStep2.BackColor = System.Drawing.Color.BurlyWood
        Me.lblStep2.DisableRightButtonSwap = False
        Me.lblStep2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep2.Location = New System.Drawing.Point(3, 41)
        Me.lblStep2.Name = "lblStep2"
        Me.tlpMobileApp.SetRowSpan(Me.lblStep2, 3)
        Me.lblStep2.SecondaryText = Nothing
        Me.lblStep2.Size = New System.Drawing.Size(91, 327)
        Me.lblStep2.TabIndex = 2
        Me.lblStep2.Text = "Step 2"
        Me.lblStep2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep1
        '
        Me.lblStep1.AutoSize = True
        Me.lblStep1.BackColor = System.Drawing.Color.DarkKhaki
        Me.lblStep1.DisableRightButtonSwap = False
        Me.lblStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep1.Location = New System.Drawing.Point(3, 0)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.SecondaryText = Nothing
        Me.lblStep1.Size = New System.Drawing.Size(91, 41)
        Me.lblStep1.TabIndex = 0
        Me.lblStep1.Text = "Step 1"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 4
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.42236!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.242236!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.18012!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.buttonCheckMObileRegistration, 2, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS7, 0, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(100, 44)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 1
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(605, 35)
        Me.TableLayoutPanelDCS3.TabIndex = 4
        '
        'buttonCheckMObileRegistration
        '
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.buttonCheckMObileRegistration, 2)
        Me.buttonCheckMObileRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonCheckMObileRegistration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonCheckMObileRegistration.Location = New System.Drawing.Point(236, 3)
        Me.buttonCheckMObileRegistration.Name = "buttonCheckMObileRegistration"
        Me.buttonCheckMObileRegistration.Size = New System.Drawing.Size(366, 29)
        Me.buttonCheckMObileRegistration.TabIndex = 3
        Me.buttonCheckMObileRegistration.Text = "Check Mobiles Registered"
        Me.buttonCheckMObileRegistration.UseVisualStyleBackColor = True
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelDCS7.Location = New System.Drawing.Point(71, 0)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(152, 35)
        Me.LabelDCS7.TabIndex = 5
        Me.LabelDCS7.Text = "Registered Devices"
        Me.LabelDCS7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(100, 82)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(605, 22)
        Me.LabelDCS10.TabIndex = 9
        Me.LabelDCS10.Text = "Devices Available for Reporting APP"
        '
        'lblReportingMessage
        '
        Me.lblReportingMessage.AutoSize = True
        Me.lblReportingMessage.DisableRightButtonSwap = False
        Me.lblReportingMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReportingMessage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportingMessage.ForeColor = System.Drawing.Color.Maroon
        Me.lblReportingMessage.Location = New System.Drawing.Point(100, 382)
        Me.lblReportingMessage.Name = "lblReportingMessage"
        Me.lblReportingMessage.SecondaryText = Nothing
        Me.lblReportingMessage.Size = New System.Drawing.Size(605, 33)
        Me.lblReportingMessage.TabIndex = 33
        Me.lblReportingMessage.Text = "Service  running successfully."
        Me.lblReportingMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblReportingMessage.Visible = False
        '
        'tgsCloudSettings
        '
        Me.tgsCloudSettings.Location = New System.Drawing.Point(746, 388)
        Me.tgsCloudSettings.Name = "tgsCloudSettings"
        Me.tgsCloudSettings.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCloudSettings.OffText = "Cloud based Mobile App Setup is Off"
        Me.tgsCloudSettings.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCloudSettings.OnText = "Cloud based Mobile App Setup is ON"
        Me.tgsCloudSettings.Size = New System.Drawing.Size(144, 34)
        Me.tgsCloudSettings.TabIndex = 6
        Me.tgsCloudSettings.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.cmbCCodeLocal)
        Me.TabPage2.Controls.Add(Me.btnBillAppInstallService)
        Me.TabPage2.Controls.Add(Me.pbQrCodeImg)
        Me.TabPage2.Controls.Add(Me.btnUninstallBillappService)
        Me.TabPage2.Controls.Add(Me.btnBillAppStartService)
        Me.TabPage2.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.TabPage2.Controls.Add(Me.tgsCloudSettingsApp)
        Me.TabPage2.Controls.Add(Me.BtnEnableIIS)
        Me.TabPage2.Controls.Add(Me.BtnIISSettings)
        Me.TabPage2.Controls.Add(Me.FlowLayoutPanel2)
        Me.TabPage2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 33)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(995, 424)
        Me.TabPage2.TabIndex = 13
        Me.TabPage2.Text = "Billing APP Local (LAN)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmbCCodeLocal
        '
        Me.cmbCCodeLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCCodeLocal.FormattingEnabled = True
        Me.cmbCCodeLocal.Location = New System.Drawing.Point(835, 327)
        Me.cmbCCodeLocal.Name = "cmbCCodeLocal"
        Me.cmbCCodeLocal.Size = New System.Drawing.Size(91, 29)
        Me.cmbCCodeLocal.TabIndex = 39
        Me.cmbCCodeLocal.Visible = False
        '
        'btnBillAppInstallService
        '
        Me.btnBillAppInstallService.Location = New System.Drawing.Point(610, 420)
        Me.btnBillAppInstallService.Name = "btnBillAppInstallService"
        Me.btnBillAppInstallService.Size = New System.Drawing.Size(10, 32)
        Me.btnBillAppInstallService.TabIndex = 12
        Me.btnBillAppInstallService.Text = "Install Service"
        Me.btnBillAppInstallService.UseVisualStyleBackColor = True
        Me.btnBillAppInstallService.Visible = False
        '
        'pbQrCodeImg
        '
        Me.pbQrCodeImg.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbQrCodeImg.Image = My.Resources.Resources.RptAppDemoQrcode
        Me.pbQrCodeImg.Location = New System.Drawing.Point(722, 0)
        Me.pbQrCodeImg.Name = "pbQrCodeImg"
        Me.pbQrCodeImg.Size = New System.Drawing.Size(269, 262)
        Me.pbQrCodeImg.TabIndex = 9
        Me.pbQrCodeImg.TabStop = False
        '
        'btnUninstallBillappService
        '
        Me.btnUninstallBillappService.Location = New System.Drawing.Point(626, 420)
        Me.btnUninstallBillappService.Name = "btnUninstallBillappService"
        Me.btnUninstallBillappService.Size = New System.Drawing.Size(10, 32)
        Me.btnUninstallBillappService.TabIndex = 14
        Me.btnUninstallBillappService.Text = "Un Install Service"
        Me.btnUninstallBillappService.UseVisualStyleBackColor = True
        Me.btnUninstallBillappService.Visible = False
        '
        'btnBillAppStartService
        '
        Me.btnBillAppStartService.Location = New System.Drawing.Point(642, 420)
        Me.btnBillAppStartService.Name = "btnBillAppStartService"
        Me.btnBillAppStartService.Size = New System.Drawing.Size(10, 32)
        Me.btnBillAppStartService.TabIndex = 13
        Me.btnBillAppStartService.Text = "Start Service"
        Me.btnBillAppStartService.UseVisualStyleBackColor = True
        Me.btnBillAppStartService.Visible = False
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 2
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.81142!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 86.18858!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TableLayoutPanelDCS9, 1, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.dgvDevicesApp, 1, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS21, 0, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS22, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.TableLayoutPanelDCS6, 1, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS27, 1, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnSaveBillAppSettings, 1, 7)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblLocalAppMessage, 1, 4)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 7
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.954751!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.38375!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.706546!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.67801!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.535147!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.814059!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.814059!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(722, 420)
        Me.TableLayoutPanelDCS5.TabIndex = 2
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.ColumnCount = 5
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.01884!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.116549!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.791209!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.15385!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.86901!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.TextBox1, 1, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.txtLanCCode, 2, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.LabelDCS23, 0, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.BtnAddLocal, 4, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.txtphnoLocal, 3, 0)
        Me.TableLayoutPanelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(102, 3)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 1
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(617, 35)
        Me.TableLayoutPanelDCS9.TabIndex = 15
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(151, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(1, 29)
        Me.TextBox1.TabIndex = 33
        Me.TextBox1.Text = "91"
        '
        'txtLanCCode
        '
        Me.txtLanCCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLanCCode.Location = New System.Drawing.Point(157, 3)
        Me.txtLanCCode.Name = "txtLanCCode"
        Me.txtLanCCode.Size = New System.Drawing.Size(48, 29)
        Me.txtLanCCode.TabIndex = 30
        Me.txtLanCCode.Text = "+91"
        '
        'LabelDCS23
        '
        Me.LabelDCS23.AutoSize = True
        Me.LabelDCS23.DisableRightButtonSwap = False
        Me.LabelDCS23.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelDCS23.Location = New System.Drawing.Point(6, 0)
        Me.LabelDCS23.Name = "LabelDCS23"
        Me.LabelDCS23.SecondaryText = Nothing
        Me.LabelDCS23.Size = New System.Drawing.Size(139, 35)
        Me.LabelDCS23.TabIndex = 32
        Me.LabelDCS23.Text = "Enter Mobile No:"
        Me.LabelDCS23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAddLocal
        '
        Me.BtnAddLocal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddLocal.Enabled = False
        Me.BtnAddLocal.Location = New System.Drawing.Point(495, 3)
        Me.BtnAddLocal.Name = "BtnAddLocal"
        Me.BtnAddLocal.Size = New System.Drawing.Size(119, 29)
        Me.BtnAddLocal.TabIndex = 28
        Me.BtnAddLocal.Text = "Add"
        Me.BtnAddLocal.UseVisualStyleBackColor = True
        '
        'txtphnoLocal
        '
        Me.txtphnoLocal.Location = New System.Drawing.Point(211, 3)
        Me.txtphnoLocal.Name = "txtphnoLocal"
        Me.txtphnoLocal.Size = New System.Drawing.Size(278, 29)
        Me.txtphnoLocal.TabIndex = 9
        '
        'dgvDevicesApp
        '
        Me.dgvDevicesApp.AllowUserToAddRows = False
        Me.dgvDevicesApp.AllowUserToResizeColumns = False
        Me.dgvDevicesApp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDevicesApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDevicesApp.Location = New System.Drawing.Point(102, 128)
        Me.dgvDevicesApp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvDevicesApp.Name = "dgvDevicesApp"
        Me.dgvDevicesApp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDevicesApp.Size = New System.Drawing.Size(617, 250)
        Me.dgvDevicesApp.TabIndex = 12
        '
        'LabelDCS21
        '
        Me.LabelDCS21.AutoSize = True
        Me.LabelDCS21.BackColor = System.Drawing.Color.BurlyWood
        Me.LabelDCS21.DisableRightButtonSwap = False
        Me.LabelDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS21.Location = New System.Drawing.Point(3, 41)
        Me.LabelDCS21.Name = "LabelDCS21"
        Me.TableLayoutPanelDCS5.SetRowSpan(Me.LabelDCS21, 3)
        Me.LabelDCS21.SecondaryText = Nothing
        Me.LabelDCS21.Size = New System.Drawing.Size(93, 341)
        Me.LabelDCS21.TabIndex = 2
        Me.LabelDCS21.Text = "Step 2"
        Me.LabelDCS21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS22
        '
        Me.LabelDCS22.AutoSize = True
        Me.LabelDCS22.BackColor = System.Drawing.Color.DarkKhaki
        Me.LabelDCS22.DisableRightButtonSwap = False
        Me.LabelDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS22.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS22.Name = "LabelDCS22"
        Me.LabelDCS22.SecondaryText = Nothing
        Me.LabelDCS22.Size = New System.Drawing.Size(93, 41)
        Me.LabelDCS22.TabIndex = 0
        Me.LabelDCS22.Text = "Step 1"
        Me.LabelDCS22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 4
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.42236!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.242236!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.18012!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS24, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.buttonCheckAppRegistration, 2, 0)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(102, 44)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 1
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(617, 37)
        Me.TableLayoutPanelDCS6.TabIndex = 4
        '
        'LabelDCS24
        '
        Me.LabelDCS24.AutoSize = True
        Me.LabelDCS24.DisableRightButtonSwap = False
        Me.LabelDCS24.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelDCS24.Location = New System.Drawing.Point(76, 0)
        Me.LabelDCS24.Name = "LabelDCS24"
        Me.LabelDCS24.SecondaryText = Nothing
        Me.LabelDCS24.Size = New System.Drawing.Size(152, 37)
        Me.LabelDCS24.TabIndex = 5
        Me.LabelDCS24.Text = "Registered Devices"
        Me.LabelDCS24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'buttonCheckAppRegistration
        '
        Me.TableLayoutPanelDCS6.SetColumnSpan(Me.buttonCheckAppRegistration, 2)
        Me.buttonCheckAppRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonCheckAppRegistration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttonCheckAppRegistration.Location = New System.Drawing.Point(241, 3)
        Me.buttonCheckAppRegistration.Name = "buttonCheckAppRegistration"
        Me.buttonCheckAppRegistration.Size = New System.Drawing.Size(373, 31)
        Me.buttonCheckAppRegistration.TabIndex = 3
        Me.buttonCheckAppRegistration.Text = "Check Mobiles Registered"
        Me.buttonCheckAppRegistration.UseVisualStyleBackColor = True
        '
        'LabelDCS27
        '
        Me.LabelDCS27.AutoSize = True
        Me.LabelDCS27.DisableRightButtonSwap = False
        Me.LabelDCS27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS27.Location = New System.Drawing.Point(102, 101)
        Me.LabelDCS27.Name = "LabelDCS27"
        Me.LabelDCS27.SecondaryText = Nothing
        Me.LabelDCS27.Size = New System.Drawing.Size(617, 23)
        Me.LabelDCS27.TabIndex = 9
        Me.LabelDCS27.Text = "Devices Available for Connect Billing APP(Local)"
        '
        'btnSaveBillAppSettings
        '
        Me.btnSaveBillAppSettings.Location = New System.Drawing.Point(102, 418)
        Me.btnSaveBillAppSettings.Name = "btnSaveBillAppSettings"
        Me.btnSaveBillAppSettings.Size = New System.Drawing.Size(168, 1)
        Me.btnSaveBillAppSettings.TabIndex = 11
        Me.btnSaveBillAppSettings.Text = "Start Mobile App Synch"
        Me.btnSaveBillAppSettings.UseVisualStyleBackColor = True
        Me.btnSaveBillAppSettings.Visible = False
        '
        'lblLocalAppMessage
        '
        Me.lblLocalAppMessage.AutoSize = True
        Me.lblLocalAppMessage.DisableRightButtonSwap = False
        Me.lblLocalAppMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLocalAppMessage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocalAppMessage.ForeColor = System.Drawing.Color.Maroon
        Me.lblLocalAppMessage.Location = New System.Drawing.Point(102, 382)
        Me.lblLocalAppMessage.Name = "lblLocalAppMessage"
        Me.lblLocalAppMessage.SecondaryText = Nothing
        Me.lblLocalAppMessage.Size = New System.Drawing.Size(617, 19)
        Me.lblLocalAppMessage.TabIndex = 34
        Me.lblLocalAppMessage.Text = "Service  running successfully."
        Me.lblLocalAppMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLocalAppMessage.Visible = False
        '
        'tgsCloudSettingsApp
        '
        Me.tgsCloudSettingsApp.Checked = True
        Me.tgsCloudSettingsApp.Location = New System.Drawing.Point(782, 397)
        Me.tgsCloudSettingsApp.Name = "tgsCloudSettingsApp"
        Me.tgsCloudSettingsApp.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCloudSettingsApp.OffText = "Cloud based Mobile App Setup is Off"
        Me.tgsCloudSettingsApp.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCloudSettingsApp.OnText = "Cloud based Mobile App Setup is ON"
        Me.tgsCloudSettingsApp.Size = New System.Drawing.Size(38, 31)
        Me.tgsCloudSettingsApp.TabIndex = 6
        Me.tgsCloudSettingsApp.Visible = False
        '
        'BtnEnableIIS
        '
        Me.BtnEnableIIS.Location = New System.Drawing.Point(658, 420)
        Me.BtnEnableIIS.Name = "BtnEnableIIS"
        Me.BtnEnableIIS.Size = New System.Drawing.Size(10, 32)
        Me.BtnEnableIIS.TabIndex = 15
        Me.BtnEnableIIS.Text = "Enable IIS"
        Me.BtnEnableIIS.UseVisualStyleBackColor = True
        Me.BtnEnableIIS.Visible = False
        '
        'BtnIISSettings
        '
        Me.BtnIISSettings.Location = New System.Drawing.Point(674, 420)
        Me.BtnIISSettings.Name = "BtnIISSettings"
        Me.BtnIISSettings.Size = New System.Drawing.Size(10, 32)
        Me.BtnIISSettings.TabIndex = 16
        Me.BtnIISSettings.Text = "IIS Settings"
        Me.BtnIISSettings.UseVisualStyleBackColor = True
        Me.BtnIISSettings.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(156, 434)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(592, 26)
        Me.FlowLayoutPanel2.TabIndex = 13
        '
        'TabPage3
        '
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.tgbGlobal)
        Me.TabPage3.Controls.Add(Me.pbQrCodeImgGlobal)
        Me.TabPage3.Controls.Add(Me.TableLayoutPanelDCS7)
        Me.TabPage3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 33)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(995, 424)
        Me.TabPage3.TabIndex = 14
        Me.TabPage3.Text = "Billing App Global(VAN Sales)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(789, 327)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(93, 32)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "Paid"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(845, 327)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(127, 32)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Un Install Service"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(764, 382)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(127, 32)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "Start Service"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(845, 340)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(127, 32)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "Install Service"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(776, 376)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 32)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Start Mobile App Synch"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'tgbGlobal
        '
        Me.tgbGlobal.Checked = True
        Me.tgbGlobal.Location = New System.Drawing.Point(863, 396)
        Me.tgbGlobal.Name = "tgbGlobal"
        Me.tgbGlobal.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgbGlobal.OffText = "Cloud based Mobile App Setup is Off"
        Me.tgbGlobal.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgbGlobal.OnText = "Cloud based Mobile App Setup is ON"
        Me.tgbGlobal.Size = New System.Drawing.Size(94, 26)
        Me.tgbGlobal.TabIndex = 6
        Me.tgbGlobal.Visible = False
        '
        'pbQrCodeImgGlobal
        '
        Me.pbQrCodeImgGlobal.Image = My.Resources.Resources.RptAppDemoQrcode
        Me.pbQrCodeImgGlobal.Location = New System.Drawing.Point(722, 0)
        Me.pbQrCodeImgGlobal.Name = "pbQrCodeImgGlobal"
        Me.pbQrCodeImgGlobal.Size = New System.Drawing.Size(269, 262)
        Me.pbQrCodeImgGlobal.TabIndex = 11
        Me.pbQrCodeImgGlobal.TabStop = False
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 2
    End Sub

End Class
