Partial Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransactionTransformation))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpgLogin = New System.Windows.Forms.TabPage()
        Me.tlpLogin = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cboDestinationCompany = New DCSCustomControls.ComboBoxDCS()
        Me.lblUserName = New System.Windows.Forms.PictureBox()
        Me.txtUserName = New DCSCustomControls.TextBoxDCS()
        Me.lblPassword = New System.Windows.Forms.PictureBox()
        Me.txtPassword = New DCSCustomControls.TextBoxDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tpgExport = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.cboVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.dgvTransactions = New System.Windows.Forms.DataGridView()
        Me.LstCategory = New DCSCustomControls.CheckedListBoxDCS()
        Me.btnDirectExport = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.txtSRatePer = New DCSCustomControls.TextBoxDCS()
        Me.txtPRatePer = New DCSCustomControls.TextBoxDCS()
        Me.tpgLog = New System.Windows.Forms.TabPage()
        Me.txtLog = New DCSCustomControls.TextBoxDCS()
        Me.tabImport = New System.Windows.Forms.TabPage()
        Me.dgvAccounts = New System.Windows.Forms.DataGridView()
        Me.DESC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CrLedger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnImportAllTransactions = New System.Windows.Forms.Button()
        Me.txtJSONFileName = New DCSCustomControls.TextBoxDCS()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnSyncAll = New System.Windows.Forms.Button()
        Me.lblExportPath = New DCSCustomControls.LabelDCS()
        Me.txtExportPath = New DCSCustomControls.TextBoxDCS()
        Me.btnSelectExportFolder = New System.Windows.Forms.Button()
        Me.tabMain.SuspendLayout()
        Me.tpgLogin.SuspendLayout()
        Me.tlpLogin.SuspendLayout()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgExport.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.tpgLog.SuspendLayout()
        Me.tabImport.SuspendLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpgLogin)
        Me.tabMain.Controls.Add(Me.tpgExport)
        Me.tabMain.Controls.Add(Me.tpgLog)
        Me.tabMain.Controls.Add(Me.tabImport)
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(933, 592)
        Me.tabMain.TabIndex = 13
        '
        'tpgLogin
        '
        Me.tpgLogin.Controls.Add(Me.tlpLogin)
        Me.tpgLogin.Location = New System.Drawing.Point(4, 30)
        Me.tpgLogin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgLogin.Name = "tpgLogin"
        Me.tpgLogin.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgLogin.Size = New System.Drawing.Size(925, 558)
        Me.tpgLogin.TabIndex = 4
        Me.tpgLogin.Text = "Login"
        Me.tpgLogin.UseVisualStyleBackColor = True
        '
        'tlpLogin
        '
        Me.tlpLogin.ColumnCount = 2
        Me.tlpLogin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.13699!))
        Me.tlpLogin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 89.86301!))
        Me.tlpLogin.Controls.Add(Me.cboDestinationCompany, 1, 3)
        Me.tlpLogin.Controls.Add(Me.lblUserName, 0, 1)
        Me.tlpLogin.Controls.Add(Me.txtUserName, 1, 1)
        Me.tlpLogin.Controls.Add(Me.lblPassword, 0, 2)
        Me.tlpLogin.Controls.Add(Me.txtPassword, 1, 2)
        Me.tlpLogin.Controls.Add(Me.FlowLayoutPanel1, 0, 4)
        Me.tlpLogin.Controls.Add(Me.PictureBox1, 1, 0)
        Me.tlpLogin.Location = New System.Drawing.Point(40, 38)
        Me.tlpLogin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpLogin.Name = "tlpLogin"
        Me.tlpLogin.RowCount = 5
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 137.0!))
        Me.tlpLogin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpLogin.Size = New System.Drawing.Size(704, 438)
        Me.tlpLogin.TabIndex = 8
        '
        'cboDestinationCompany
        '
        Me.cboDestinationCompany.BackColor = System.Drawing.Color.White
        Me.cboDestinationCompany.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cboDestinationCompany.FocusBackColor = System.Drawing.Color.White
        Me.cboDestinationCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cboDestinationCompany.ForeColor = System.Drawing.Color.Black
        Me.cboDestinationCompany.FormattingEnabled = True
        Me.cboDestinationCompany.Location = New System.Drawing.Point(74, 273)
        Me.cboDestinationCompany.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDestinationCompany.Name = "cboDestinationCompany"
        Me.cboDestinationCompany.Size = New System.Drawing.Size(627, 29)
        Me.cboDestinationCompany.StrictItemSelect = False
        Me.cboDestinationCompany.SuppressNavigation = False
        Me.cboDestinationCompany.TabIndex = 33
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.BackgroundImage = CType(resources.GetObject("lblUserName.BackgroundImage"), System.Drawing.Image)
        Me.lblUserName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.lblUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUserName.Location = New System.Drawing.Point(3, 169)
        Me.lblUserName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(65, 39)
        Me.lblUserName.TabIndex = 10
        Me.lblUserName.TabStop = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtUserName.DecimalPlaces = 0
        Me.txtUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserName.FocusBackColor = System.Drawing.Color.White
        Me.txtUserName.FocusForeColor = System.Drawing.Color.Black
        Me.txtUserName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtUserName.ForeColor = System.Drawing.Color.Silver
        Me.txtUserName.InlineText = "User Name here (admin is default user name and pwd)"
        Me.txtUserName.IsNegativeAllowed = False
        Me.txtUserName.Location = New System.Drawing.Point(76, 172)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.txtUserName.MaxLines = 0R
        Me.txtUserName.MaxValue = 0R
        Me.txtUserName.MinValue = 0R
        Me.txtUserName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.ShowSearchButton = False
        Me.txtUserName.Size = New System.Drawing.Size(623, 30)
        Me.txtUserName.SuppressNavigation = False
        Me.txtUserName.TabIndex = 1
        Me.txtUserName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.BackgroundImage = CType(resources.GetObject("lblPassword.BackgroundImage"), System.Drawing.Image)
        Me.lblPassword.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.lblPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassword.Location = New System.Drawing.Point(3, 216)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(65, 39)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtPassword.DecimalPlaces = 0
        Me.txtPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPassword.ForeColor = System.Drawing.Color.Silver
        Me.txtPassword.InlineText = "Enter User password here (admin is default password)"
        Me.txtPassword.IsNegativeAllowed = False
        Me.txtPassword.Location = New System.Drawing.Point(76, 219)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(5, 7, 5, 7)
        Me.txtPassword.MaxLines = 0R
        Me.txtPassword.MaxValue = 0R
        Me.txtPassword.MinValue = 0R
        Me.txtPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.ShowSearchButton = False
        Me.txtPassword.Size = New System.Drawing.Size(623, 30)
        Me.txtPassword.SuppressNavigation = False
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'FlowLayoutPanel1
        '
        Me.tlpLogin.SetColumnSpan(Me.FlowLayoutPanel1, 2)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLogin)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 305)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(698, 129)
        Me.FlowLayoutPanel1.TabIndex = 31
        '
        'ButCancel
        '
        Me.ButCancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButCancel.FlatAppearance.BorderSize = 0
        Me.ButCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ButCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.Image = CType(resources.GetObject("ButCancel.Image"), System.Drawing.Image)
        Me.ButCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButCancel.Location = New System.Drawing.Point(570, 4)
        Me.ButCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(125, 44)
        Me.ButCancel.TabIndex = 6
        Me.ButCancel.Text = "Cancel"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'btnLogin
        '
        Me.btnLogin.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLogin.FlatAppearance.BorderSize = 0
        Me.btnLogin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Image = CType(resources.GetObject("btnLogin.Image"), System.Drawing.Image)
        Me.btnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.Location = New System.Drawing.Point(439, 4)
        Me.btnLogin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(125, 44)
        Me.btnLogin.TabIndex = 5
        Me.btnLogin.Text = "OK"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(74, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(627, 157)
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'tpgExport
        '
        Me.tpgExport.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.tpgExport.Location = New System.Drawing.Point(4, 30)
        Me.tpgExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgExport.Name = "tpgExport"
        Me.tpgExport.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgExport.Size = New System.Drawing.Size(925, 558)
        Me.tpgExport.TabIndex = 0
        Me.tpgExport.Text = "Export"
        Me.tpgExport.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 5
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.01311!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.80642!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.11732!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.05003!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.01311!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpFrom, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpTo, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboVchtype, 3, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.chkSelectAll, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvTransactions, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LstCategory, 4, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnDirectExport, 4, 11)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS1, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 3, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS4, 4, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnRefresh, 4, 10)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 4, 9)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 12
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(919, 550)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'dtpFrom
        '
        Me.dtpFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFrom.Location = New System.Drawing.Point(186, 29)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(157, 29)
        Me.dtpFrom.TabIndex = 29
        '
        'dtpTo
        '
        Me.dtpTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpTo.Location = New System.Drawing.Point(349, 29)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(169, 29)
        Me.dtpTo.TabIndex = 30
        '
        'cboVchtype
        '
        Me.cboVchtype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboVchtype.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtype.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtype.FormattingEnabled = True
        Me.cboVchtype.Location = New System.Drawing.Point(524, 29)
        Me.cboVchtype.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboVchtype.Name = "cboVchtype"
        Me.cboVchtype.Size = New System.Drawing.Size(205, 29)
        Me.cboVchtype.StrictItemSelect = False
        Me.cboVchtype.SuppressNavigation = False
        Me.cboVchtype.TabIndex = 31
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkSelectAll.Location = New System.Drawing.Point(3, 29)
        Me.chkSelectAll.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(177, 21)
        Me.chkSelectAll.TabIndex = 28
        Me.chkSelectAll.Text = "Select / Deselect All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'dgvTransactions
        '
        Me.dgvTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dgvTransactions, 4)
        Me.dgvTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTransactions.Location = New System.Drawing.Point(3, 58)
        Me.dgvTransactions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvTransactions.Name = "dgvTransactions"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dgvTransactions, 10)
        Me.dgvTransactions.Size = New System.Drawing.Size(726, 488)
        Me.dgvTransactions.TabIndex = 33
        '
        'LstCategory
        '
        Me.LstCategory.CheckOnClick = True
        Me.LstCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstCategory.FocusBackColor = System.Drawing.Color.White
        Me.LstCategory.FocusForeColor = System.Drawing.Color.Black
        Me.LstCategory.FormattingEnabled = True
        Me.LstCategory.Location = New System.Drawing.Point(735, 29)
        Me.LstCategory.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LstCategory.Name = "LstCategory"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.LstCategory, 8)
        Me.LstCategory.Size = New System.Drawing.Size(181, 341)
        Me.LstCategory.StrictItemSelect = False
        Me.LstCategory.TabIndex = 34
        '
        'btnDirectExport
        '
        Me.btnDirectExport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDirectExport.Location = New System.Drawing.Point(735, 498)
        Me.btnDirectExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDirectExport.Name = "btnDirectExport"
        Me.btnDirectExport.Size = New System.Drawing.Size(181, 48)
        Me.btnDirectExport.TabIndex = 35
        Me.btnDirectExport.Text = "Export To Destination"
        Me.btnDirectExport.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS1.Location = New System.Drawing.Point(349, 2)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(169, 23)
        Me.LabelDCS1.TabIndex = 40
        Me.LabelDCS1.Text = "ToDate:"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.Location = New System.Drawing.Point(186, 2)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(157, 23)
        Me.LabelDCS2.TabIndex = 41
        Me.LabelDCS2.Text = "FromDate:"
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS3.Location = New System.Drawing.Point(524, 2)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(205, 23)
        Me.LabelDCS3.TabIndex = 42
        Me.LabelDCS3.Text = "Voucher Types"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Location = New System.Drawing.Point(735, 0)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(83, 23)
        Me.LabelDCS4.TabIndex = 43
        Me.LabelDCS4.Text = "Category:"
        Me.LabelDCS4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefresh.Location = New System.Drawing.Point(735, 440)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(181, 50)
        Me.btnRefresh.TabIndex = 44
        Me.btnRefresh.Text = "Refresh Vouchers With Applied Filters"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS5, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS6, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtSRatePer, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtPRatePer, 1, 1)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(735, 377)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.14286!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(181, 56)
        Me.TableLayoutPanelDCS2.TabIndex = 45
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(71, 23)
        Me.LabelDCS5.TabIndex = 0
        Me.LabelDCS5.Text = "SRate%:"
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Location = New System.Drawing.Point(93, 0)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(72, 23)
        Me.LabelDCS6.TabIndex = 1
        Me.LabelDCS6.Text = "PRate%:"
        '
        'txtSRatePer
        '
        Me.txtSRatePer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtSRatePer.DecimalPlaces = 0
        Me.txtSRatePer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSRatePer.FocusBackColor = System.Drawing.Color.White
        Me.txtSRatePer.FocusForeColor = System.Drawing.Color.Black
        Me.txtSRatePer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSRatePer.ForeColor = System.Drawing.Color.Silver
        Me.txtSRatePer.InlineText = Nothing
        Me.txtSRatePer.IsNegativeAllowed = False
        Me.txtSRatePer.Location = New System.Drawing.Point(3, 26)
        Me.txtSRatePer.MaxLines = 0R
        Me.txtSRatePer.MaxValue = 0R
        Me.txtSRatePer.MinValue = 0R
        Me.txtSRatePer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSRatePer.Name = "txtSRatePer"
        Me.txtSRatePer.ShowSearchButton = False
        Me.txtSRatePer.Size = New System.Drawing.Size(84, 30)
        Me.txtSRatePer.SuppressNavigation = False
        Me.txtSRatePer.TabIndex = 2
        Me.txtSRatePer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'txtPRatePer
        '
        Me.txtPRatePer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtPRatePer.DecimalPlaces = 0
        Me.txtPRatePer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPRatePer.FocusBackColor = System.Drawing.Color.White
        Me.txtPRatePer.FocusForeColor = System.Drawing.Color.Black
        Me.txtPRatePer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPRatePer.ForeColor = System.Drawing.Color.Silver
        Me.txtPRatePer.InlineText = Nothing
        Me.txtPRatePer.IsNegativeAllowed = False
        Me.txtPRatePer.Location = New System.Drawing.Point(93, 26)
        Me.txtPRatePer.MaxLines = 0R
        Me.txtPRatePer.MaxValue = 0R
        Me.txtPRatePer.MinValue = 0R
        Me.txtPRatePer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPRatePer.Name = "txtPRatePer"
        Me.txtPRatePer.ShowSearchButton = False
        Me.txtPRatePer.Size = New System.Drawing.Size(85, 30)
        Me.txtPRatePer.SuppressNavigation = False
        Me.txtPRatePer.TabIndex = 3
        Me.txtPRatePer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'tpgLog
        '
        Me.tpgLog.Controls.Add(Me.txtLog)
        Me.tpgLog.Location = New System.Drawing.Point(4, 30)
        Me.tpgLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgLog.Name = "tpgLog"
        Me.tpgLog.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgLog.Size = New System.Drawing.Size(925, 558)
        Me.tpgLog.TabIndex = 2
        Me.tpgLog.Text = "Log"
        Me.tpgLog.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.BackColor = System.Drawing.SystemColors.Window
        Me.txtLog.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtLog.DecimalPlaces = 0
        Me.txtLog.FocusBackColor = System.Drawing.Color.White
        Me.txtLog.FocusForeColor = System.Drawing.Color.Black
        Me.txtLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtLog.ForeColor = System.Drawing.Color.Silver
        Me.txtLog.InlineText = Nothing
        Me.txtLog.IsNegativeAllowed = False
        Me.txtLog.Location = New System.Drawing.Point(7, 8)
        Me.txtLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLog.MaxLines = 0R
        Me.txtLog.MaxValue = 0R
        Me.txtLog.MinValue = 0R
        Me.txtLog.Multiline = True
        Me.txtLog.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ShowSearchButton = False
        Me.txtLog.Size = New System.Drawing.Size(906, 538)
        Me.txtLog.SuppressNavigation = False
        Me.txtLog.TabIndex = 0
        Me.txtLog.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'tabImport
        '
        Me.tabImport.Controls.Add(Me.dgvAccounts)
        Me.tabImport.Controls.Add(Me.btnSearch)
        Me.tabImport.Controls.Add(Me.btnImportAllTransactions)
        Me.tabImport.Controls.Add(Me.txtJSONFileName)
        Me.tabImport.Location = New System.Drawing.Point(4, 30)
        Me.tabImport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabImport.Name = "tabImport"
        Me.tabImport.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabImport.Size = New System.Drawing.Size(925, 558)
        Me.tabImport.TabIndex = 1
        Me.tabImport.Text = "Import"
        Me.tabImport.UseVisualStyleBackColor = True
        '
        'dgvAccounts
        '
        Me.dgvAccounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccounts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DESC, Me.TaxPer, Me.Amount, Me.DrLID, Me.DrLedger, Me.CrLID, Me.CrLedger})
        Me.dgvAccounts.Location = New System.Drawing.Point(573, 132)
        Me.dgvAccounts.Name = "dgvAccounts"
        Me.dgvAccounts.Size = New System.Drawing.Size(169, 128)
        Me.dgvAccounts.TabIndex = 16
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
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(478, 20)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(77, 76)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnImportAllTransactions
        '
        Me.btnImportAllTransactions.Location = New System.Drawing.Point(297, 299)
        Me.btnImportAllTransactions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportAllTransactions.Name = "btnImportAllTransactions"
        Me.btnImportAllTransactions.Size = New System.Drawing.Size(155, 76)
        Me.btnImportAllTransactions.TabIndex = 14
        Me.btnImportAllTransactions.Text = "Import All Transactions"
        Me.btnImportAllTransactions.UseVisualStyleBackColor = True
        '
        'txtJSONFileName
        '
        Me.txtJSONFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtJSONFileName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtJSONFileName.DecimalPlaces = 0
        Me.txtJSONFileName.FocusBackColor = System.Drawing.Color.White
        Me.txtJSONFileName.FocusForeColor = System.Drawing.Color.Black
        Me.txtJSONFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtJSONFileName.ForeColor = System.Drawing.Color.Silver
        Me.txtJSONFileName.InlineText = Nothing
        Me.txtJSONFileName.IsNegativeAllowed = False
        Me.txtJSONFileName.Location = New System.Drawing.Point(17, 46)
        Me.txtJSONFileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtJSONFileName.MaxLines = 0R
        Me.txtJSONFileName.MaxValue = 0R
        Me.txtJSONFileName.MinValue = 0R
        Me.txtJSONFileName.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSONFileName.Name = "txtJSONFileName"
        Me.txtJSONFileName.ShowSearchButton = False
        Me.txtJSONFileName.Size = New System.Drawing.Size(434, 23)
        Me.txtJSONFileName.SuppressNavigation = False
        Me.txtJSONFileName.TabIndex = 13
        Me.txtJSONFileName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnSyncAll)
        Me.TabPage1.Controls.Add(Me.lblExportPath)
        Me.TabPage1.Controls.Add(Me.txtExportPath)
        Me.TabPage1.Controls.Add(Me.btnSelectExportFolder)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(925, 558)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnSyncAll
        '
        Me.btnSyncAll.Location = New System.Drawing.Point(503, 110)
        Me.btnSyncAll.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSyncAll.Name = "btnSyncAll"
        Me.btnSyncAll.Size = New System.Drawing.Size(205, 48)
        Me.btnSyncAll.TabIndex = 43
        Me.btnSyncAll.Text = "Export All Transactions"
        Me.btnSyncAll.UseVisualStyleBackColor = True
        Me.btnSyncAll.Visible = False
        '
        'lblExportPath
        '
        Me.lblExportPath.AutoSize = True
        Me.lblExportPath.DisableRightButtonSwap = False
        Me.lblExportPath.Location = New System.Drawing.Point(108, 81)
        Me.lblExportPath.Name = "lblExportPath"
        Me.lblExportPath.SecondaryText = Nothing
        Me.lblExportPath.Size = New System.Drawing.Size(102, 23)
        Me.lblExportPath.TabIndex = 42
        Me.lblExportPath.Text = "Export Path:"
        Me.lblExportPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblExportPath.Visible = False
        '
        'txtExportPath
        '
        Me.txtExportPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtExportPath.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtExportPath.DecimalPlaces = 0
        Me.txtExportPath.FocusBackColor = System.Drawing.Color.White
        Me.txtExportPath.FocusForeColor = System.Drawing.Color.Black
        Me.txtExportPath.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtExportPath.ForeColor = System.Drawing.Color.Silver
        Me.txtExportPath.InlineText = Nothing
        Me.txtExportPath.IsNegativeAllowed = False
        Me.txtExportPath.Location = New System.Drawing.Point(211, 77)
        Me.txtExportPath.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtExportPath.MaxLines = 0R
        Me.txtExportPath.MaxValue = 0R
        Me.txtExportPath.MinValue = 0R
        Me.txtExportPath.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.ShowSearchButton = False
        Me.txtExportPath.Size = New System.Drawing.Size(543, 30)
        Me.txtExportPath.SuppressNavigation = False
        Me.txtExportPath.TabIndex = 41
        Me.txtExportPath.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        Me.txtExportPath.Visible = False
        '
        'btnSelectExportFolder
        '
        Me.btnSelectExportFolder.Location = New System.Drawing.Point(760, 77)
        Me.btnSelectExportFolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSelectExportFolder.Name = "btnSelectExportFolder"
        Me.btnSelectExportFolder.Size = New System.Drawing.Size(66, 25)
        Me.btnSelectExportFolder.TabIndex = 40
        Me.btnSelectExportFolder.Text = ":::"
        Me.btnSelectExportFolder.UseVisualStyleBackColor = True
        Me.btnSelectExportFolder.Visible = False
        '
        'frmTransactionTransformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(933, 592)
        Me.Controls.Add(Me.tabMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransactionTransformation"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmTransactionTransformation"
        Me.tabMain.ResumeLayout(False)
        Me.tpgLogin.ResumeLayout(False)
        Me.tlpLogin.ResumeLayout(False)
        Me.tlpLogin.PerformLayout()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgExport.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.tpgLog.ResumeLayout(False)
        Me.tpgLog.PerformLayout()
        Me.tabImport.ResumeLayout(False)
        Me.tabImport.PerformLayout()
        CType(Me.dgvAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
