Partial Class frmRegistration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistration))
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBanner = New DCSCustomControls.LabelDCS()
        Me.tabRegistration = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GrpOTP = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnVerCls = New System.Windows.Forms.Button()
        Me.BtnOtpOK = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnresend = New System.Windows.Forms.Button()
        Me.txtVerCode = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnDMnum = New System.Windows.Forms.Button()
        Me.lblStep1 = New DCSCustomControls.LabelDCS()
        Me.lblSWName = New DCSCustomControls.LabelDCS()
        Me.lnklblcdkey = New System.Windows.Forms.LinkLabel()
        Me.lblMobile = New DCSCustomControls.LabelDCS()
        Me.txtMobile = New DCSCustomControls.TextBoxDCS()
        Me.lblStep2 = New DCSCustomControls.LabelDCS()
        Me.btnGenerateRegistrationcode = New System.Windows.Forms.Button()
        Me.lblStep3 = New DCSCustomControls.LabelDCS()
        Me.btnOnlineRequest = New System.Windows.Forms.Button()
        Me.lblStep4 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblAutheticationCode = New DCSCustomControls.LabelDCS()
        Me.lblRegDate = New DCSCustomControls.LabelDCS()
        Me.lblRegDateDisplay = New DCSCustomControls.LabelDCS()
        Me.lblExpiry = New DCSCustomControls.LabelDCS()
        Me.lblExpiryDisplay = New DCSCustomControls.LabelDCS()
        Me.TxtAuthCode1 = New DCSCustomControls.TextBoxDCS()
        Me.TxtAuthCode2 = New DCSCustomControls.TextBoxDCS()
        Me.TxtAuthCode3 = New DCSCustomControls.TextBoxDCS()
        Me.TxtAuthCode4 = New DCSCustomControls.TextBoxDCS()
        Me.TxtAuthCode5 = New DCSCustomControls.TextBoxDCS()
        Me.TxtAuthCode6 = New DCSCustomControls.TextBoxDCS()
        Me.lblStep5 = New DCSCustomControls.LabelDCS()
        Me.lblCDKey = New DCSCustomControls.LabelDCS()
        Me.lblRegistrationCode = New DCSCustomControls.LabelDCS()
        Me.lblNumbers = New DCSCustomControls.LabelDCS()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.txtRegCode = New DCSCustomControls.TextBoxDCS()
        Me.txtCdkey = New DCSCustomControls.TextBoxDCS()
        Me.txtcdkeydisplay = New DCSCustomControls.LabelDCS()
        Me.lblLicenceType = New DCSCustomControls.LabelDCS()
        Me.txtAuthCode = New System.Windows.Forms.TextBox()
        Me.btnCancelRegistration = New System.Windows.Forms.Button()
        Me.BtnPayment = New System.Windows.Forms.Button()
        Me.panelOnline = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnRegOnline = New System.Windows.Forms.Button()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.Label4 = New DCSCustomControls.LabelDCS()
        Me.Label5 = New DCSCustomControls.LabelDCS()
        Me.Label6 = New DCSCustomControls.LabelDCS()
        Me.Label7 = New DCSCustomControls.LabelDCS()
        Me.Label8 = New DCSCustomControls.LabelDCS()
        Me.txtBusiness = New DCSCustomControls.TextBoxDCS()
        Me.txtOwner = New DCSCustomControls.TextBoxDCS()
        Me.txtAddress = New DCSCustomControls.TextBoxDCS()
        Me.txtLandline = New DCSCustomControls.TextBoxDCS()
        Me.txtEmailAddress = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS6 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS7 = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS8 = New DCSCustomControls.TextBoxDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnpanelclose = New System.Windows.Forms.Button()
        Me.btnOK1 = New System.Windows.Forms.Button()
        Me.txtmob = New System.Windows.Forms.TextBox()
        Me.lblmob = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.cmbDMnumber = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.tabRegistration.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GrpOTP.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.panelOnline.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 1
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblBanner, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tabRegistration, 0, 1)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 2
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.054711!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.94529!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(598, 677)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblBanner
        '
        Me.lblBanner.AutoSize = True
        Me.lblBanner.DisableRightButtonSwap = False
        Me.lblBanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBanner.Image = CType(resources.GetObject("lblBanner.Image"), System.Drawing.Image)
        Me.lblBanner.Location = New System.Drawing.Point(3, 0)
        Me.lblBanner.Name = "lblBanner"
        Me.lblBanner.SecondaryText = Nothing
        Me.lblBanner.Size = New System.Drawing.Size(592, 54)
        Me.lblBanner.TabIndex = 0
        Me.lblBanner.Text = "Valnorio Nexera Registration"
        '
        'tabRegistration
        '
        Me.tabRegistration.Controls.Add(Me.TabPage1)
        Me.tabRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabRegistration.Location = New System.Drawing.Point(3, 58)
        Me.tabRegistration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabRegistration.Name = "tabRegistration"
        Me.tabRegistration.SelectedIndex = 0
        Me.tabRegistration.Size = New System.Drawing.Size(592, 615)
        Me.tabRegistration.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrpOTP)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(584, 581)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Software Registration"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GrpOTP
        '
        Me.GrpOTP.Controls.Add(Me.Panel3)
        Me.GrpOTP.Controls.Add(Me.Panel1)
        Me.GrpOTP.Location = New System.Drawing.Point(603, 192)
        Me.GrpOTP.Name = "GrpOTP"
        Me.GrpOTP.Size = New System.Drawing.Size(10, 10)
        Me.GrpOTP.TabIndex = 4
        Me.GrpOTP.TabStop = False
        Me.GrpOTP.Text = "Enter OTP For Verification"
        Me.GrpOTP.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnVerCls)
        Me.Panel3.Controls.Add(Me.BtnOtpOK)
        Me.Panel3.Location = New System.Drawing.Point(3, 58)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(158, 28)
        Me.Panel3.TabIndex = 8
        '
        'BtnVerCls
        '
        Me.BtnVerCls.BackColor = System.Drawing.Color.Teal
        Me.BtnVerCls.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnVerCls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVerCls.Location = New System.Drawing.Point(78, 0)
        Me.BtnVerCls.Name = "BtnVerCls"
        Me.BtnVerCls.Size = New System.Drawing.Size(80, 28)
        Me.BtnVerCls.TabIndex = 6
        Me.BtnVerCls.Text = "Close"
        Me.BtnVerCls.UseVisualStyleBackColor = False
        '
        'BtnOtpOK
        '
        Me.BtnOtpOK.BackColor = System.Drawing.Color.Teal
        Me.BtnOtpOK.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnOtpOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOtpOK.Location = New System.Drawing.Point(0, 0)
        Me.BtnOtpOK.Name = "BtnOtpOK"
        Me.BtnOtpOK.Size = New System.Drawing.Size(74, 28)
        Me.BtnOtpOK.TabIndex = 5
        Me.BtnOtpOK.Text = "OK"
        Me.BtnOtpOK.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnresend)
        Me.Panel1.Controls.Add(Me.txtVerCode)
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(226, 30)
        Me.Panel1.TabIndex = 7
        '
        'btnresend
        '
        Me.btnresend.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnresend.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnresend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnresend.Location = New System.Drawing.Point(134, 0)
        Me.btnresend.Name = "btnresend"
        Me.btnresend.Size = New System.Drawing.Size(92, 30)
        Me.btnresend.TabIndex = 0
        Me.btnresend.Text = "Resend OTP"
        Me.btnresend.UseVisualStyleBackColor = False
        '
        'txtVerCode
        '
        Me.txtVerCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.txtVerCode.DecimalPlaces = 0
        Me.txtVerCode.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtVerCode.FocusBackColor = System.Drawing.Color.White
        Me.txtVerCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtVerCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtVerCode.ForeColor = System.Drawing.Color.Silver
        Me.txtVerCode.InlineText = Nothing
        Me.txtVerCode.IsNegativeAllowed = False
        Me.txtVerCode.Location = New System.Drawing.Point(0, 0)
        Me.txtVerCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVerCode.MaxLines = 0R
        Me.txtVerCode.MaxValue = 0R
        Me.txtVerCode.MinValue = 0R
        Me.txtVerCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVerCode.Name = "txtVerCode"
        Me.txtVerCode.ShowSearchButton = False
        Me.txtVerCode.Size = New System.Drawing.Size(133, 30)
        Me.txtVerCode.SuppressNavigation = False
        Me.txtVerCode.TabIndex = 4
        Me.txtVerCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.52692!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.04568!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.16179!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnDMnum, 2, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblStep1, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblSWName, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lnklblcdkey, 2, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblMobile, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtMobile, 2, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblStep2, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnGenerateRegistrationcode, 1, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblStep3, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnOnlineRequest, 1, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblStep4, 0, 10)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS3, 0, 11)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblStep5, 0, 15)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblCDKey, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblRegistrationCode, 0, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblNumbers, 0, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnRegister, 1, 16)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtRegCode, 1, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtCdkey, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtcdkeydisplay, 1, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblLicenceType, 2, 16)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtAuthCode, 0, 16)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnCancelRegistration, 2, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.BtnPayment, 2, 8)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 17
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.17284!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.496403!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.57554!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.490872!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.085193!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.972112!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.776893!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.976096!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.370518!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.17284!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.099391!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.853955!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.938272!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.938272!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.938272!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.17284!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.17284!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(578, 573)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'btnDMnum
        '
        Me.btnDMnum.Location = New System.Drawing.Point(429, 95)
        Me.btnDMnum.Name = "btnDMnum"
        Me.btnDMnum.Size = New System.Drawing.Size(146, 26)
        Me.btnDMnum.TabIndex = 92
        Me.btnDMnum.Text = "Dealer Mobile Number"
        Me.btnDMnum.UseVisualStyleBackColor = True
        Me.btnDMnum.Visible = False
        '
        'lblStep1
        '
        Me.lblStep1.AutoSize = True
        Me.lblStep1.BackColor = System.Drawing.Color.SlateGray
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblStep1, 3)
        Me.lblStep1.DisableRightButtonSwap = False
        Me.lblStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep1.Location = New System.Drawing.Point(3, 0)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.SecondaryText = Nothing
        Me.lblStep1.Size = New System.Drawing.Size(572, 35)
        Me.lblStep1.TabIndex = 0
        Me.lblStep1.Text = "Step 1 : Enter CD Key Located On CD Cover"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSWName
        '
        Me.lblSWName.AutoSize = True
        Me.lblSWName.DisableRightButtonSwap = False
        Me.lblSWName.Location = New System.Drawing.Point(3, 35)
        Me.lblSWName.Name = "lblSWName"
        Me.lblSWName.SecondaryText = Nothing
        Me.lblSWName.Size = New System.Drawing.Size(64, 23)
        Me.lblSWName.TabIndex = 1
        Me.lblSWName.Text = "Nexera"
        '
        'lnklblcdkey
        '
        Me.lnklblcdkey.AutoSize = True
        Me.lnklblcdkey.Location = New System.Drawing.Point(429, 35)
        Me.lnklblcdkey.Name = "lnklblcdkey"
        Me.lnklblcdkey.Size = New System.Drawing.Size(112, 25)
        Me.lnklblcdkey.TabIndex = 85
        Me.lnklblcdkey.TabStop = True
        Me.lnklblcdkey.Text = "Purchase a CDKey online"
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.DisableRightButtonSwap = False
        Me.lblMobile.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblMobile.Location = New System.Drawing.Point(333, 60)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.SecondaryText = Nothing
        Me.lblMobile.Size = New System.Drawing.Size(90, 32)
        Me.lblMobile.TabIndex = 2
        Me.lblMobile.Text = "Mobile No"
        Me.lblMobile.Visible = False
        '
        'txtMobile
        '
        Me.txtMobile.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.txtMobile.DecimalPlaces = 0
        Me.txtMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobile.FocusBackColor = System.Drawing.Color.White
        Me.txtMobile.FocusForeColor = System.Drawing.Color.Black
        Me.txtMobile.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMobile.ForeColor = System.Drawing.Color.Silver
        Me.txtMobile.InlineText = Nothing
        Me.txtMobile.IsNegativeAllowed = False
        Me.txtMobile.Location = New System.Drawing.Point(429, 64)
        Me.txtMobile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMobile.MaxLines = 0R
        Me.txtMobile.MaxValue = 0R
        Me.txtMobile.MinValue = 0R
        Me.txtMobile.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ShowSearchButton = False
        Me.txtMobile.Size = New System.Drawing.Size(146, 30)
        Me.txtMobile.SuppressNavigation = False
        Me.txtMobile.TabIndex = 3
        Me.txtMobile.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        Me.txtMobile.Visible = False
        '
        'lblStep2
        '
        Me.lblStep2.AutoSize = True
        Me.lblStep2.BackColor = System.Drawing.Color.SlateGray
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblStep2, 3)
        Me.lblStep2.DisableRightButtonSwap = False
        Me.lblStep2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep2.Location = New System.Drawing.Point(3, 129)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.SecondaryText = Nothing
        Me.lblStep2.Size = New System.Drawing.Size(572, 35)
        Me.lblStep2.TabIndex = 5
        Me.lblStep2.Text = "Step 2 : Genereate Registration Code"
        Me.lblStep2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGenerateRegistrationcode
        '
        Me.btnGenerateRegistrationcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGenerateRegistrationcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateRegistrationcode.Location = New System.Drawing.Point(174, 168)
        Me.btnGenerateRegistrationcode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnGenerateRegistrationcode.Name = "btnGenerateRegistrationcode"
        Me.btnGenerateRegistrationcode.Size = New System.Drawing.Size(249, 32)
        Me.btnGenerateRegistrationcode.TabIndex = 4
        Me.btnGenerateRegistrationcode.Text = "Generate Registartion Code For Licence Key"
        Me.btnGenerateRegistrationcode.UseVisualStyleBackColor = True
        '
        'lblStep3
        '
        Me.lblStep3.AutoSize = True
        Me.lblStep3.BackColor = System.Drawing.Color.SlateGray
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblStep3, 3)
        Me.lblStep3.DisableRightButtonSwap = False
        Me.lblStep3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep3.Location = New System.Drawing.Point(3, 237)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.SecondaryText = Nothing
        Me.lblStep3.Size = New System.Drawing.Size(572, 34)
        Me.lblStep3.TabIndex = 7
        Me.lblStep3.Text = "Step 3 : Request Your Authentication Code Through Any Of The Following"
        Me.lblStep3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOnlineRequest
        '
        Me.btnOnlineRequest.BackColor = System.Drawing.Color.LightCoral
        Me.btnOnlineRequest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOnlineRequest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOnlineRequest.Location = New System.Drawing.Point(174, 275)
        Me.btnOnlineRequest.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOnlineRequest.Name = "btnOnlineRequest"
        Me.btnOnlineRequest.Size = New System.Drawing.Size(249, 34)
        Me.btnOnlineRequest.TabIndex = 6
        Me.btnOnlineRequest.Text = "Online Request"
        Me.btnOnlineRequest.UseVisualStyleBackColor = False
        '
        'lblStep4
        '
        Me.lblStep4.AutoSize = True
        Me.lblStep4.BackColor = System.Drawing.Color.SlateGray
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblStep4, 3)
        Me.lblStep4.DisableRightButtonSwap = False
        Me.lblStep4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep4.Location = New System.Drawing.Point(3, 348)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.SecondaryText = Nothing
        Me.lblStep4.Size = New System.Drawing.Size(572, 41)
        Me.lblStep4.TabIndex = 9
        Me.lblStep4.Text = "Step 4 : Enter Authentication Code Received from Vendor/Email/SMS "
        Me.lblStep4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 6
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.TableLayoutPanelDCS3, 3)
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.47826!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblAutheticationCode, 2, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblRegDate, 0, 2)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblRegDateDisplay, 1, 2)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblExpiry, 3, 2)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblExpiryDisplay, 4, 2)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode1, 0, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode2, 1, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode3, 2, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode4, 3, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode5, 4, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TxtAuthCode6, 5, 1)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 393)
        Me.TableLayoutPanelDCS3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 3
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.TableLayoutPanelDCS3, 4)
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(572, 98)
        Me.TableLayoutPanelDCS3.TabIndex = 11
        '
        'lblAutheticationCode
        '
        Me.lblAutheticationCode.AutoSize = True
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.lblAutheticationCode, 2)
        Me.lblAutheticationCode.DisableRightButtonSwap = False
        Me.lblAutheticationCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAutheticationCode.Location = New System.Drawing.Point(191, 4)
        Me.lblAutheticationCode.Name = "lblAutheticationCode"
        Me.lblAutheticationCode.SecondaryText = Nothing
        Me.lblAutheticationCode.Size = New System.Drawing.Size(182, 23)
        Me.lblAutheticationCode.TabIndex = 6
        Me.lblAutheticationCode.Text = "Authentication Code"
        '
        'lblRegDate
        '
        Me.lblRegDate.AutoSize = True
        Me.lblRegDate.DisableRightButtonSwap = False
        Me.lblRegDate.Location = New System.Drawing.Point(3, 66)
        Me.lblRegDate.Name = "lblRegDate"
        Me.lblRegDate.SecondaryText = Nothing
        Me.lblRegDate.Size = New System.Drawing.Size(80, 23)
        Me.lblRegDate.TabIndex = 7
        Me.lblRegDate.Text = "Reg Date"
        '
        'lblRegDateDisplay
        '
        Me.lblRegDateDisplay.AutoSize = True
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.lblRegDateDisplay, 2)
        Me.lblRegDateDisplay.DisableRightButtonSwap = False
        Me.lblRegDateDisplay.Location = New System.Drawing.Point(97, 66)
        Me.lblRegDateDisplay.Name = "lblRegDateDisplay"
        Me.lblRegDateDisplay.SecondaryText = Nothing
        Me.lblRegDateDisplay.Size = New System.Drawing.Size(19, 23)
        Me.lblRegDateDisplay.TabIndex = 8
        Me.lblRegDateDisplay.Text = "1"
        '
        'lblExpiry
        '
        Me.lblExpiry.AutoSize = True
        Me.lblExpiry.DisableRightButtonSwap = False
        Me.lblExpiry.Location = New System.Drawing.Point(285, 66)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.SecondaryText = Nothing
        Me.lblExpiry.Size = New System.Drawing.Size(60, 32)
        Me.lblExpiry.TabIndex = 9
        Me.lblExpiry.Text = "Expiry Date"
        '
        'lblExpiryDisplay
        '
        Me.lblExpiryDisplay.AutoSize = True
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.lblExpiryDisplay, 2)
        Me.lblExpiryDisplay.DisableRightButtonSwap = False
        Me.lblExpiryDisplay.Location = New System.Drawing.Point(379, 66)
        Me.lblExpiryDisplay.Name = "lblExpiryDisplay"
        Me.lblExpiryDisplay.SecondaryText = Nothing
        Me.lblExpiryDisplay.Size = New System.Drawing.Size(19, 23)
        Me.lblExpiryDisplay.TabIndex = 10
        Me.lblExpiryDisplay.Text = "1"
        '
        'TxtAuthCode1
        '
        Me.TxtAuthCode1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.TxtAuthCode1.DecimalPlaces = 0
        Me.TxtAuthCode1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode1.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode1.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode1.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode1.InlineText = Nothing
        Me.TxtAuthCode1.IsNegativeAllowed = False
        Me.TxtAuthCode1.Location = New System.Drawing.Point(3, 30)
        Me.TxtAuthCode1.MaxLines = 0R
        Me.TxtAuthCode1.MaxValue = 0R
        Me.TxtAuthCode1.MinValue = 0R
        Me.TxtAuthCode1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode1.Name = "TxtAuthCode1"
        Me.TxtAuthCode1.ShowSearchButton = False
        Me.TxtAuthCode1.Size = New System.Drawing.Size(88, 30)
        Me.TxtAuthCode1.SuppressNavigation = False
        Me.TxtAuthCode1.TabIndex = 11
        Me.TxtAuthCode1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TxtAuthCode2
        '
        Me.TxtAuthCode2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.TxtAuthCode2.DecimalPlaces = 0
        Me.TxtAuthCode2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode2.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode2.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode2.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode2.InlineText = Nothing
        Me.TxtAuthCode2.IsNegativeAllowed = False
        Me.TxtAuthCode2.Location = New System.Drawing.Point(97, 30)
        Me.TxtAuthCode2.MaxLines = 0R
        Me.TxtAuthCode2.MaxValue = 0R
        Me.TxtAuthCode2.MinValue = 0R
        Me.TxtAuthCode2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode2.Name = "TxtAuthCode2"
        Me.TxtAuthCode2.ShowSearchButton = False
        Me.TxtAuthCode2.Size = New System.Drawing.Size(88, 30)
        Me.TxtAuthCode2.SuppressNavigation = False
        Me.TxtAuthCode2.TabIndex = 12
        Me.TxtAuthCode2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TxtAuthCode3
        '
        Me.TxtAuthCode3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.TxtAuthCode3.DecimalPlaces = 0
        Me.TxtAuthCode3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode3.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode3.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode3.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode3.InlineText = Nothing
        Me.TxtAuthCode3.IsNegativeAllowed = False
        Me.TxtAuthCode3.Location = New System.Drawing.Point(191, 30)
        Me.TxtAuthCode3.MaxLines = 0R
        Me.TxtAuthCode3.MaxValue = 0R
        Me.TxtAuthCode3.MinValue = 0R
        Me.TxtAuthCode3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode3.Name = "TxtAuthCode3"
        Me.TxtAuthCode3.ShowSearchButton = False
        Me.TxtAuthCode3.Size = New System.Drawing.Size(88, 30)
        Me.TxtAuthCode3.SuppressNavigation = False
        Me.TxtAuthCode3.TabIndex = 13
        Me.TxtAuthCode3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TxtAuthCode4
        '
        Me.TxtAuthCode4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SignedNumber
        Me.TxtAuthCode4.DecimalPlaces = 0
        Me.TxtAuthCode4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode4.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode4.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode4.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode4.InlineText = Nothing
        Me.TxtAuthCode4.IsNegativeAllowed = False
        Me.TxtAuthCode4.Location = New System.Drawing.Point(285, 30)
        Me.TxtAuthCode4.MaxLines = 0R
        Me.TxtAuthCode4.MaxValue = 0R
        Me.TxtAuthCode4.MinValue = 0R
        Me.TxtAuthCode4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode4.Name = "TxtAuthCode4"
        Me.TxtAuthCode4.ShowSearchButton = False
        Me.TxtAuthCode4.Size = New System.Drawing.Size(88, 30)
        Me.TxtAuthCode4.SuppressNavigation = False
        Me.TxtAuthCode4.TabIndex = 14
        Me.TxtAuthCode4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TxtAuthCode5
        '
        Me.TxtAuthCode5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.UnSignedNumber
        Me.TxtAuthCode5.DecimalPlaces = 0
        Me.TxtAuthCode5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode5.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode5.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode5.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode5.InlineText = Nothing
        Me.TxtAuthCode5.IsNegativeAllowed = False
        Me.TxtAuthCode5.Location = New System.Drawing.Point(379, 30)
        Me.TxtAuthCode5.MaxLines = 0R
        Me.TxtAuthCode5.MaxValue = 0R
        Me.TxtAuthCode5.MinValue = 0R
        Me.TxtAuthCode5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode5.Name = "TxtAuthCode5"
        Me.TxtAuthCode5.ShowSearchButton = False
        Me.TxtAuthCode5.Size = New System.Drawing.Size(88, 30)
        Me.TxtAuthCode5.SuppressNavigation = False
        Me.TxtAuthCode5.TabIndex = 15
        Me.TxtAuthCode5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TxtAuthCode6
        '
        Me.TxtAuthCode6.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.UnSignedNumber
        Me.TxtAuthCode6.DecimalPlaces = 0
        Me.TxtAuthCode6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAuthCode6.FocusBackColor = System.Drawing.Color.White
        Me.TxtAuthCode6.FocusForeColor = System.Drawing.Color.Black
        Me.TxtAuthCode6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtAuthCode6.ForeColor = System.Drawing.Color.Silver
        Me.TxtAuthCode6.InlineText = Nothing
        Me.TxtAuthCode6.IsNegativeAllowed = False
        Me.TxtAuthCode6.Location = New System.Drawing.Point(473, 30)
        Me.TxtAuthCode6.MaxLines = 0R
        Me.TxtAuthCode6.MaxValue = 0R
        Me.TxtAuthCode6.MinValue = 0R
        Me.TxtAuthCode6.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtAuthCode6.Name = "TxtAuthCode6"
        Me.TxtAuthCode6.ShowSearchButton = False
        Me.TxtAuthCode6.Size = New System.Drawing.Size(96, 30)
        Me.TxtAuthCode6.SuppressNavigation = False
        Me.TxtAuthCode6.TabIndex = 16
        Me.TxtAuthCode6.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'lblStep5
        '
        Me.lblStep5.AutoSize = True
        Me.lblStep5.BackColor = System.Drawing.Color.SlateGray
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblStep5, 3)
        Me.lblStep5.DisableRightButtonSwap = False
        Me.lblStep5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStep5.Location = New System.Drawing.Point(3, 495)
        Me.lblStep5.Name = "lblStep5"
        Me.lblStep5.SecondaryText = Nothing
        Me.lblStep5.Size = New System.Drawing.Size(572, 35)
        Me.lblStep5.TabIndex = 12
        Me.lblStep5.Text = "Step 5 : Click Register Button"
        Me.lblStep5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCDKey
        '
        Me.lblCDKey.AutoSize = True
        Me.lblCDKey.DisableRightButtonSwap = False
        Me.lblCDKey.Location = New System.Drawing.Point(3, 60)
        Me.lblCDKey.Name = "lblCDKey"
        Me.lblCDKey.SecondaryText = Nothing
        Me.lblCDKey.Size = New System.Drawing.Size(65, 23)
        Me.lblCDKey.TabIndex = 0
        Me.lblCDKey.Text = "CD Key"
        '
        'lblRegistrationCode
        '
        Me.lblRegistrationCode.AutoSize = True
        Me.lblRegistrationCode.DisableRightButtonSwap = False
        Me.lblRegistrationCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRegistrationCode.Location = New System.Drawing.Point(22, 204)
        Me.lblRegistrationCode.Name = "lblRegistrationCode"
        Me.lblRegistrationCode.SecondaryText = Nothing
        Me.lblRegistrationCode.Size = New System.Drawing.Size(146, 33)
        Me.lblRegistrationCode.TabIndex = 17
        Me.lblRegistrationCode.Text = "Registration Code"
        Me.lblRegistrationCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumbers
        '
        Me.lblNumbers.AutoSize = True
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.lblNumbers, 3)
        Me.lblNumbers.DisableRightButtonSwap = False
        Me.lblNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNumbers.Location = New System.Drawing.Point(3, 313)
        Me.lblNumbers.Name = "lblNumbers"
        Me.lblNumbers.SecondaryText = Nothing
        Me.lblNumbers.Size = New System.Drawing.Size(572, 35)
        Me.lblNumbers.TabIndex = 19
        Me.lblNumbers.Text = "Whatsapp 5550100123 (CDKey RegnCode and Company Details with mob no email and ad" & _
    "dress )"
        Me.lblNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRegister
        '
        Me.btnRegister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegister.Location = New System.Drawing.Point(174, 534)
        Me.btnRegister.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(249, 35)
        Me.btnRegister.TabIndex = 13
        Me.btnRegister.Text = "Register/Activate Product"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'txtRegCode
        '
        Me.txtRegCode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.txtRegCode, 2)
        Me.txtRegCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtRegCode.DecimalPlaces = 0
        Me.txtRegCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRegCode.FocusBackColor = System.Drawing.Color.White
        Me.txtRegCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtRegCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRegCode.ForeColor = System.Drawing.Color.Silver
        Me.txtRegCode.InlineText = Nothing
        Me.txtRegCode.IsNegativeAllowed = False
        Me.txtRegCode.Location = New System.Drawing.Point(174, 207)
        Me.txtRegCode.MaxLines = 0R
        Me.txtRegCode.MaxValue = 0R
        Me.txtRegCode.MinValue = 0R
        Me.txtRegCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRegCode.Name = "txtRegCode"
        Me.txtRegCode.ReadOnly = True
        Me.txtRegCode.ShowSearchButton = False
        Me.txtRegCode.Size = New System.Drawing.Size(401, 30)
        Me.txtRegCode.SuppressNavigation = False
        Me.txtRegCode.TabIndex = 5
        Me.txtRegCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        Me.txtRegCode.Visible = False
        '
        'txtCdkey
        '
        Me.txtCdkey.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtCdkey.DecimalPlaces = 0
        Me.txtCdkey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCdkey.FocusBackColor = System.Drawing.Color.White
        Me.txtCdkey.FocusForeColor = System.Drawing.Color.Black
        Me.txtCdkey.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCdkey.ForeColor = System.Drawing.Color.Silver
        Me.txtCdkey.InlineText = Nothing
        Me.txtCdkey.IsNegativeAllowed = False
        Me.txtCdkey.Location = New System.Drawing.Point(3, 95)
        Me.txtCdkey.MaxLines = 0R
        Me.txtCdkey.MaxValue = 0R
        Me.txtCdkey.MinValue = 0R
        Me.txtCdkey.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCdkey.Name = "txtCdkey"
        Me.txtCdkey.ShowSearchButton = False
        Me.txtCdkey.Size = New System.Drawing.Size(165, 30)
        Me.txtCdkey.SuppressNavigation = False
        Me.txtCdkey.TabIndex = 1
        Me.txtCdkey.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtcdkeydisplay
        '
        Me.txtcdkeydisplay.AutoSize = True
        Me.txtcdkeydisplay.DisableRightButtonSwap = False
        Me.txtcdkeydisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtcdkeydisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcdkeydisplay.Location = New System.Drawing.Point(174, 92)
        Me.txtcdkeydisplay.Name = "txtcdkeydisplay"
        Me.txtcdkeydisplay.SecondaryText = Nothing
        Me.txtcdkeydisplay.Size = New System.Drawing.Size(249, 37)
        Me.txtcdkeydisplay.TabIndex = 88
        Me.txtcdkeydisplay.Text = "XX"
        Me.txtcdkeydisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLicenceType
        '
        Me.lblLicenceType.AutoSize = True
        Me.lblLicenceType.DisableRightButtonSwap = False
        Me.lblLicenceType.Location = New System.Drawing.Point(429, 530)
        Me.lblLicenceType.Name = "lblLicenceType"
        Me.lblLicenceType.SecondaryText = Nothing
        Me.lblLicenceType.Size = New System.Drawing.Size(0, 23)
        Me.lblLicenceType.TabIndex = 87
        '
        'txtAuthCode
        '
        Me.txtAuthCode.Location = New System.Drawing.Point(3, 533)
        Me.txtAuthCode.Name = "txtAuthCode"
        Me.txtAuthCode.Size = New System.Drawing.Size(100, 29)
        Me.txtAuthCode.TabIndex = 86
        Me.txtAuthCode.Visible = False
        '
        'btnCancelRegistration
        '
        Me.btnCancelRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancelRegistration.Location = New System.Drawing.Point(429, 167)
        Me.btnCancelRegistration.Name = "btnCancelRegistration"
        Me.btnCancelRegistration.Size = New System.Drawing.Size(146, 34)
        Me.btnCancelRegistration.TabIndex = 89
        Me.btnCancelRegistration.Text = "Cancel Registration"
        Me.btnCancelRegistration.UseVisualStyleBackColor = True
        '
        'BtnPayment
        '
        Me.BtnPayment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnPayment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPayment.Location = New System.Drawing.Point(429, 274)
        Me.BtnPayment.Name = "BtnPayment"
        Me.BtnPayment.Size = New System.Drawing.Size(146, 36)
        Me.BtnPayment.TabIndex = 90
        Me.BtnPayment.Text = "Online Reregistration"
        Me.BtnPayment.UseVisualStyleBackColor = False
        '
        'panelOnline
        '
        Me.panelOnline.ColumnCount = 3
        Me.panelOnline.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.panelOnline.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.panelOnline.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.panelOnline.Controls.Add(Me.BtnCancel, 0, 9)
        Me.panelOnline.Controls.Add(Me.BtnRegOnline, 0, 9)
        Me.panelOnline.Controls.Add(Me.Label1, 0, 1)
        Me.panelOnline.Controls.Add(Me.Label2, 0, 2)
        Me.panelOnline.Controls.Add(Me.Label4, 0, 4)
        Me.panelOnline.Controls.Add(Me.Label5, 0, 5)
        Me.panelOnline.Controls.Add(Me.Label6, 0, 6)
        Me.panelOnline.Controls.Add(Me.Label7, 0, 7)
        Me.panelOnline.Controls.Add(Me.Label8, 0, 8)
        Me.panelOnline.Controls.Add(Me.txtBusiness, 1, 1)
        Me.panelOnline.Controls.Add(Me.txtOwner, 1, 2)
        Me.panelOnline.Controls.Add(Me.txtAddress, 1, 3)
        Me.panelOnline.Controls.Add(Me.txtLandline, 1, 4)
        Me.panelOnline.Controls.Add(Me.txtEmailAddress, 1, 5)
        Me.panelOnline.Controls.Add(Me.TextBoxDCS6, 1, 6)
        Me.panelOnline.Controls.Add(Me.TextBoxDCS7, 1, 7)
        Me.panelOnline.Controls.Add(Me.TextBoxDCS8, 1, 8)
        Me.panelOnline.Controls.Add(Me.Label3, 0, 3)
        Me.panelOnline.Controls.Add(Me.BtnClose, 2, 9)
        Me.panelOnline.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.panelOnline.Location = New System.Drawing.Point(684, 93)
        Me.panelOnline.Name = "panelOnline"
        Me.panelOnline.RowCount = 10
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.44973!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.19378!))
        Me.panelOnline.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.panelOnline.Size = New System.Drawing.Size(471, 335)
        Me.panelOnline.TabIndex = 1
        Me.panelOnline.Visible = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCancel.Location = New System.Drawing.Point(3, 300)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(150, 31)
        Me.BtnCancel.TabIndex = 34
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnRegOnline
        '
        Me.BtnRegOnline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRegOnline.Location = New System.Drawing.Point(159, 300)
        Me.BtnRegOnline.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnRegOnline.Name = "BtnRegOnline"
        Me.BtnRegOnline.Size = New System.Drawing.Size(151, 31)
        Me.BtnRegOnline.TabIndex = 33
        Me.BtnRegOnline.Text = "Register Online"
        Me.BtnRegOnline.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Location = New System.Drawing.Point(3, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(145, 23)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Name of Business"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Location = New System.Drawing.Point(3, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(131, 23)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Name of Owner"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.DisableRightButtonSwap = False
        Me.Label4.Location = New System.Drawing.Point(3, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.SecondaryText = Nothing
        Me.Label4.Size = New System.Drawing.Size(146, 23)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "LandLine Number"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.DisableRightButtonSwap = False
        Me.Label5.Location = New System.Drawing.Point(3, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.SecondaryText = Nothing
        Me.Label5.Size = New System.Drawing.Size(116, 23)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Email Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.DisableRightButtonSwap = False
        Me.Label6.Location = New System.Drawing.Point(3, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.SecondaryText = Nothing
        Me.Label6.Size = New System.Drawing.Size(59, 23)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Dealer"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.DisableRightButtonSwap = False
        Me.Label7.Location = New System.Drawing.Point(3, 234)
        Me.Label7.Name = "Label7"
        Me.Label7.SecondaryText = Nothing
        Me.Label7.Size = New System.Drawing.Size(113, 23)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Dealer Phone"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.DisableRightButtonSwap = False
        Me.Label8.Location = New System.Drawing.Point(3, 265)
        Me.Label8.Name = "Label8"
        Me.Label8.SecondaryText = Nothing
        Me.Label8.Size = New System.Drawing.Size(105, 23)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Dealer Email"
        Me.Label8.Visible = False
        '
        'txtBusiness
        '
        Me.panelOnline.SetColumnSpan(Me.txtBusiness, 2)
        Me.txtBusiness.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtBusiness.DecimalPlaces = 0
        Me.txtBusiness.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtBusiness.FocusBackColor = System.Drawing.Color.White
        Me.txtBusiness.FocusForeColor = System.Drawing.Color.Black
        Me.txtBusiness.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBusiness.ForeColor = System.Drawing.Color.Silver
        Me.txtBusiness.InlineText = Nothing
        Me.txtBusiness.IsNegativeAllowed = False
        Me.txtBusiness.Location = New System.Drawing.Point(159, 25)
        Me.txtBusiness.MaxLines = 0R
        Me.txtBusiness.MaxValue = 0R
        Me.txtBusiness.MinValue = 0R
        Me.txtBusiness.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBusiness.Name = "txtBusiness"
        Me.txtBusiness.ShowSearchButton = False
        Me.txtBusiness.Size = New System.Drawing.Size(308, 30)
        Me.txtBusiness.SuppressNavigation = False
        Me.txtBusiness.TabIndex = 25
        Me.txtBusiness.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'txtOwner
        '
        Me.panelOnline.SetColumnSpan(Me.txtOwner, 2)
        Me.txtOwner.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtOwner.DecimalPlaces = 0
        Me.txtOwner.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtOwner.FocusBackColor = System.Drawing.Color.White
        Me.txtOwner.FocusForeColor = System.Drawing.Color.Black
        Me.txtOwner.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOwner.ForeColor = System.Drawing.Color.Silver
        Me.txtOwner.InlineText = Nothing
        Me.txtOwner.IsNegativeAllowed = False
        Me.txtOwner.Location = New System.Drawing.Point(159, 56)
        Me.txtOwner.MaxLines = 0R
        Me.txtOwner.MaxValue = 0R
        Me.txtOwner.MinValue = 0R
        Me.txtOwner.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.ShowSearchButton = False
        Me.txtOwner.Size = New System.Drawing.Size(308, 30)
        Me.txtOwner.SuppressNavigation = False
        Me.txtOwner.TabIndex = 26
        Me.txtOwner.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'txtAddress
        '
        Me.panelOnline.SetColumnSpan(Me.txtAddress, 2)
        Me.txtAddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtAddress.DecimalPlaces = 0
        Me.txtAddress.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtAddress.FocusBackColor = System.Drawing.Color.White
        Me.txtAddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtAddress.ForeColor = System.Drawing.Color.Silver
        Me.txtAddress.InlineText = Nothing
        Me.txtAddress.IsNegativeAllowed = False
        Me.txtAddress.Location = New System.Drawing.Point(159, 87)
        Me.txtAddress.MaxLines = 0R
        Me.txtAddress.MaxValue = 0R
        Me.txtAddress.MinValue = 0R
        Me.txtAddress.Multiline = True
        Me.txtAddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ShowSearchButton = False
        Me.txtAddress.Size = New System.Drawing.Size(308, 51)
        Me.txtAddress.SuppressNavigation = False
        Me.txtAddress.TabIndex = 27
        Me.txtAddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'txtLandline
        '
        Me.panelOnline.SetColumnSpan(Me.txtLandline, 2)
        Me.txtLandline.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtLandline.DecimalPlaces = 0
        Me.txtLandline.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtLandline.FocusBackColor = System.Drawing.Color.White
        Me.txtLandline.FocusForeColor = System.Drawing.Color.Black
        Me.txtLandline.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtLandline.ForeColor = System.Drawing.Color.Silver
        Me.txtLandline.InlineText = Nothing
        Me.txtLandline.IsNegativeAllowed = False
        Me.txtLandline.Location = New System.Drawing.Point(159, 144)
        Me.txtLandline.MaxLines = 0R
        Me.txtLandline.MaxValue = 0R
        Me.txtLandline.MinValue = 0R
        Me.txtLandline.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLandline.Name = "txtLandline"
        Me.txtLandline.ShowSearchButton = False
        Me.txtLandline.Size = New System.Drawing.Size(308, 30)
        Me.txtLandline.SuppressNavigation = False
        Me.txtLandline.TabIndex = 28
        Me.txtLandline.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'txtEmailAddress
        '
        Me.panelOnline.SetColumnSpan(Me.txtEmailAddress, 2)
        Me.txtEmailAddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.EmailID
        Me.txtEmailAddress.DecimalPlaces = 0
        Me.txtEmailAddress.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtEmailAddress.FocusBackColor = System.Drawing.Color.White
        Me.txtEmailAddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmailAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmailAddress.ForeColor = System.Drawing.Color.Silver
        Me.txtEmailAddress.InlineText = Nothing
        Me.txtEmailAddress.IsNegativeAllowed = False
        Me.txtEmailAddress.Location = New System.Drawing.Point(159, 175)
        Me.txtEmailAddress.MaxLines = 0R
        Me.txtEmailAddress.MaxValue = 0R
        Me.txtEmailAddress.MinValue = 0R
        Me.txtEmailAddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.ShowSearchButton = False
        Me.txtEmailAddress.Size = New System.Drawing.Size(308, 30)
        Me.txtEmailAddress.SuppressNavigation = False
        Me.txtEmailAddress.TabIndex = 29
        Me.txtEmailAddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        '
        'TextBoxDCS6
        '
        Me.panelOnline.SetColumnSpan(Me.TextBoxDCS6, 2)
        Me.TextBoxDCS6.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TextBoxDCS6.DecimalPlaces = 0
        Me.TextBoxDCS6.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBoxDCS6.Enabled = False
        Me.TextBoxDCS6.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS6.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS6.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS6.InlineText = Nothing
        Me.TextBoxDCS6.IsNegativeAllowed = False
        Me.TextBoxDCS6.Location = New System.Drawing.Point(159, 206)
        Me.TextBoxDCS6.MaxLines = 0R
        Me.TextBoxDCS6.MaxValue = 0R
        Me.TextBoxDCS6.MinValue = 0R
        Me.TextBoxDCS6.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS6.Name = "TextBoxDCS6"
        Me.TextBoxDCS6.ShowSearchButton = False
        Me.TextBoxDCS6.Size = New System.Drawing.Size(308, 30)
        Me.TextBoxDCS6.SuppressNavigation = False
        Me.TextBoxDCS6.TabIndex = 30
        Me.TextBoxDCS6.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        Me.TextBoxDCS6.Visible = False
        '
        'TextBoxDCS7
        '
        Me.panelOnline.SetColumnSpan(Me.TextBoxDCS7, 2)
        Me.TextBoxDCS7.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TextBoxDCS7.DecimalPlaces = 0
        Me.TextBoxDCS7.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBoxDCS7.Enabled = False
        Me.TextBoxDCS7.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS7.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS7.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS7.InlineText = Nothing
        Me.TextBoxDCS7.IsNegativeAllowed = False
        Me.TextBoxDCS7.Location = New System.Drawing.Point(159, 237)
        Me.TextBoxDCS7.MaxLines = 0R
        Me.TextBoxDCS7.MaxValue = 0R
        Me.TextBoxDCS7.MinValue = 0R
        Me.TextBoxDCS7.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS7.Name = "TextBoxDCS7"
        Me.TextBoxDCS7.ShowSearchButton = False
        Me.TextBoxDCS7.Size = New System.Drawing.Size(308, 30)
        Me.TextBoxDCS7.SuppressNavigation = False
        Me.TextBoxDCS7.TabIndex = 31
        Me.TextBoxDCS7.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        Me.TextBoxDCS7.Visible = False
        '
        'TextBoxDCS8
        '
        Me.panelOnline.SetColumnSpan(Me.TextBoxDCS8, 2)
        Me.TextBoxDCS8.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TextBoxDCS8.DecimalPlaces = 0
        Me.TextBoxDCS8.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBoxDCS8.Enabled = False
        Me.TextBoxDCS8.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS8.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS8.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS8.InlineText = Nothing
        Me.TextBoxDCS8.IsNegativeAllowed = False
        Me.TextBoxDCS8.Location = New System.Drawing.Point(159, 268)
        Me.TextBoxDCS8.MaxLines = 0R
        Me.TextBoxDCS8.MaxValue = 0R
        Me.TextBoxDCS8.MinValue = 0R
        Me.TextBoxDCS8.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS8.Name = "TextBoxDCS8"
        Me.TextBoxDCS8.ShowSearchButton = False
        Me.TextBoxDCS8.Size = New System.Drawing.Size(308, 30)
        Me.TextBoxDCS8.SuppressNavigation = False
        Me.TextBoxDCS8.TabIndex = 32
        Me.TextBoxDCS8.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.CapitalCase
        Me.TextBoxDCS8.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Location = New System.Drawing.Point(3, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(141, 57)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Full Postal Address Pincode State Country"
        '
        'BtnClose
        '
        Me.BtnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnClose.Location = New System.Drawing.Point(316, 300)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(152, 31)
        Me.BtnClose.TabIndex = 35
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panelOnline.SetColumnSpan(Me.LabelDCS1, 3)
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS1.ForeColor = System.Drawing.Color.White
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(465, 22)
        Me.LabelDCS1.TabIndex = 36
        Me.LabelDCS1.Text = "Details for Online Registration"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SlateGray
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(567, 382)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 13)
        Me.Panel2.TabIndex = 4
        Me.Panel2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnpanelclose)
        Me.GroupBox1.Controls.Add(Me.btnOK1)
        Me.GroupBox1.Controls.Add(Me.txtmob)
        Me.GroupBox1.Controls.Add(Me.lblmob)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Controls.Add(Me.cmbDMnumber)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 236)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'btnpanelclose
        '
        Me.btnpanelclose.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnpanelclose.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpanelclose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnpanelclose.Location = New System.Drawing.Point(143, 176)
        Me.btnpanelclose.Name = "btnpanelclose"
        Me.btnpanelclose.Size = New System.Drawing.Size(115, 35)
        Me.btnpanelclose.TabIndex = 11
        Me.btnpanelclose.Text = "Close"
        Me.btnpanelclose.UseVisualStyleBackColor = False
        '
        'btnOK1
        '
        Me.btnOK1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnOK1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnOK1.Location = New System.Drawing.Point(13, 176)
        Me.btnOK1.Name = "btnOK1"
        Me.btnOK1.Size = New System.Drawing.Size(115, 35)
        Me.btnOK1.TabIndex = 10
        Me.btnOK1.Text = "Ok"
        Me.btnOK1.UseVisualStyleBackColor = False
        '
        'txtmob
        '
        Me.txtmob.Enabled = False
        Me.txtmob.Location = New System.Drawing.Point(13, 131)
        Me.txtmob.Name = "txtmob"
        Me.txtmob.Size = New System.Drawing.Size(298, 29)
        Me.txtmob.TabIndex = 9
        '
        'lblmob
        '
        Me.lblmob.AutoSize = True
        Me.lblmob.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmob.Location = New System.Drawing.Point(14, 100)
        Me.lblmob.Name = "lblmob"
        Me.lblmob.Size = New System.Drawing.Size(161, 28)
        Me.lblmob.TabIndex = 8
        Me.lblmob.Text = "Mobile Number"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(14, 28)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(136, 28)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "Dealer Name"
        '
        'cmbDMnumber
        '
        Me.cmbDMnumber.FormattingEnabled = True
        Me.cmbDMnumber.Location = New System.Drawing.Point(13, 59)
        Me.cmbDMnumber.Name = "cmbDMnumber"
        Me.cmbDMnumber.Size = New System.Drawing.Size(298, 29)
        Me.cmbDMnumber.TabIndex = 6
        '
        'frmRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 677)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panelOnline)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmRegistration"
        Me.Text = "```````"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.tabRegistration.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GrpOTP.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.panelOnline.ResumeLayout(False)
        Me.panelOnline.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
