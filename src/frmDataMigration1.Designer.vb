Partial Class frmDataMigration1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataMigration1))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabMigration = New System.Windows.Forms.TabControl()
        Me.tpgWelcome = New System.Windows.Forms.TabPage()
        Me.tlpWelcome = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblbanner1 = New DCSCustomControls.LabelDCS()
        Me.lblbanner0 = New DCSCustomControls.LabelDCS()
        Me.tpgExcel = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtExcelFile = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.btnExceltemplate = New System.Windows.Forms.Button()
        Me.btnBrowseExcelFile = New System.Windows.Forms.Button()
        Me.ComboBoxDCS1 = New DCSCustomControls.ComboBoxDCS()
        Me.ChkAddExcel = New System.Windows.Forms.CheckBox()
        Me.tpgConnection = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.cmbCompany = New DCSCustomControls.ComboBoxDCS()
        Me.Label2 = New DCSCustomControls.LabelDCS()
        Me.cmbServer = New DCSCustomControls.ComboBoxDCS()
        Me.txtClientID = New DCSCustomControls.TextBoxDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lblServerConnectionStatus = New DCSCustomControls.LabelDCS()
        Me.picCompanyConnect = New System.Windows.Forms.PictureBox()
        Me.picServerConnect = New System.Windows.Forms.PictureBox()
        Me.lblConnectionStatus = New DCSCustomControls.LabelDCS()
        Me.tpgImportData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.pbTemp = New System.Windows.Forms.ProgressBar()
        Me.lblImportStatus = New DCSCustomControls.LabelDCS()
        Me.dgvExcel = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblTempMigration = New DCSCustomControls.LabelDCS()
        Me.btnImportData = New System.Windows.Forms.Button()
        Me.btnOpenMigration = New System.Windows.Forms.Button()
        Me.btnImportToTempTable = New System.Windows.Forms.Button()
        Me.btnMultipleExcel = New System.Windows.Forms.Button()
        Me.tpgMigrate = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.pbSubMigration = New System.Windows.Forms.ProgressBar()
        Me.pbMigrate = New System.Windows.Forms.ProgressBar()
        Me.dgvMigrationTable = New System.Windows.Forms.DataGridView()
        Me.lblMigrateStatus = New DCSCustomControls.LabelDCS()
        Me.btnMigrate = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.tgsAmendData = New JCS.ToggleSwitch()
        Me.dgvMigrationType = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvLog = New System.Windows.Forms.DataGridView()
        Me.DateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActivityLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvStockItm = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlLog = New System.Windows.Forms.Panel()
        Me.btnHideLog = New System.Windows.Forms.Button()
        Me.txtLOG = New DCSCustomControls.TextBoxDCS()
        Me.tabMigration.SuspendLayout()
        Me.tpgWelcome.SuspendLayout()
        Me.tlpWelcome.SuspendLayout()
        Me.tpgExcel.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.tpgConnection.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        CType(Me.picCompanyConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServerConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgImportData.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        CType(Me.dgvExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        Me.tpgMigrate.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        CType(Me.dgvMigrationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMigrationType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvStockItm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMigration
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.tabMigration, 4)
        Me.tabMigration.Controls.Add(Me.tpgWelcome)
        Me.tabMigration.Controls.Add(Me.tpgExcel)
        Me.tabMigration.Controls.Add(Me.tpgConnection)
        Me.tabMigration.Controls.Add(Me.tpgImportData)
        Me.tabMigration.Controls.Add(Me.tpgMigrate)
        Me.tabMigration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMigration.Location = New System.Drawing.Point(182, 4)
        Me.tabMigration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabMigration.Name = "tabMigration"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.tabMigration, 2)
        Me.tabMigration.SelectedIndex = 0
        Me.tabMigration.Size = New System.Drawing.Size(714, 234)
        Me.tabMigration.TabIndex = 1
        '
        'tpgWelcome
        '
        Me.tpgWelcome.Controls.Add(Me.tlpWelcome)
        Me.tpgWelcome.Location = New System.Drawing.Point(4, 30)
        Me.tpgWelcome.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgWelcome.Name = "tpgWelcome"
        Me.tpgWelcome.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgWelcome.Size = New System.Drawing.Size(706, 200)
        Me.tpgWelcome.TabIndex = 4
        Me.tpgWelcome.Text = "Welcome"
        Me.tpgWelcome.UseVisualStyleBackColor = True
        '
        'tlpWelcome
        '
        Me.tlpWelcome.ColumnCount = 2
        Me.tlpWelcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWelcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpWelcome.Controls.Add(Me.lblbanner1, 0, 1)
        Me.tlpWelcome.Controls.Add(Me.lblbanner0, 0, 0)
        Me.tlpWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpWelcome.Location = New System.Drawing.Point(3, 4)
        Me.tlpWelcome.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpWelcome.Name = "tlpWelcome"
        Me.tlpWelcome.RowCount = 2
        Me.tlpWelcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.89362!))
        Me.tlpWelcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.10638!))
        Me.tlpWelcome.Size = New System.Drawing.Size(700, 192)
        Me.tlpWelcome.TabIndex = 0
        '
        'lblbanner1
        '
        Me.lblbanner1.AutoSize = True
        Me.tlpWelcome.SetColumnSpan(Me.lblbanner1, 2)
        Me.lblbanner1.DisableRightButtonSwap = False
        Me.lblbanner1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblbanner1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbanner1.Location = New System.Drawing.Point(3, 28)
        Me.lblbanner1.Name = "lblbanner1"
        Me.lblbanner1.SecondaryText = Nothing
        Me.lblbanner1.Size = New System.Drawing.Size(694, 164)
        Me.lblbanner1.TabIndex = 0
        Me.lblbanner1.Text = resources.GetString("lblbanner1.Text")
        '
        'lblbanner0
        '
        Me.lblbanner0.AutoSize = True
        Me.tlpWelcome.SetColumnSpan(Me.lblbanner0, 2)
        Me.lblbanner0.DisableRightButtonSwap = False
        Me.lblbanner0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblbanner0.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbanner0.Location = New System.Drawing.Point(3, 0)
        Me.lblbanner0.Name = "lblbanner0"
        Me.lblbanner0.SecondaryText = Nothing
        Me.lblbanner0.Size = New System.Drawing.Size(694, 28)
        Me.lblbanner0.TabIndex = 1
        Me.lblbanner0.Text = "Hello Welcome to Data migration Tool"
        '
        'tpgExcel
        '
        Me.tpgExcel.Controls.Add(Me.TableLayoutPanelDCS4)
        Me.tpgExcel.Location = New System.Drawing.Point(4, 30)
        Me.tpgExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgExcel.Name = "tpgExcel"
        Me.tpgExcel.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgExcel.Size = New System.Drawing.Size(706, 200)
        Me.tpgExcel.TabIndex = 0
        Me.tpgExcel.Text = "Excel"
        Me.tpgExcel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 2
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.18953!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.81047!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.txtExcelFile, 0, 3)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS1, 0, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS2, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnExceltemplate, 1, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnBrowseExcelFile, 1, 2)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.ComboBoxDCS1, 1, 1)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.ChkAddExcel, 1, 3)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 5
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(700, 192)
        Me.TableLayoutPanelDCS4.TabIndex = 9
        '
        'txtExcelFile
        '
        Me.txtExcelFile.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtExcelFile.DecimalPlaces = 0
        Me.txtExcelFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtExcelFile.FocusBackColor = System.Drawing.Color.White
        Me.txtExcelFile.FocusForeColor = System.Drawing.Color.Black
        Me.txtExcelFile.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtExcelFile.ForeColor = System.Drawing.Color.Silver
        Me.txtExcelFile.InlineText = Nothing
        Me.txtExcelFile.IsNegativeAllowed = False
        Me.txtExcelFile.Location = New System.Drawing.Point(3, 116)
        Me.txtExcelFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtExcelFile.MaxLines = 0.0R
        Me.txtExcelFile.MaxValue = 0.0R
        Me.txtExcelFile.MinValue = 0.0R
        Me.txtExcelFile.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtExcelFile.Name = "txtExcelFile"
        Me.txtExcelFile.ShowSearchButton = False
        Me.txtExcelFile.Size = New System.Drawing.Size(513, 30)
        Me.txtExcelFile.SuppressNavigation = False
        Me.txtExcelFile.TabIndex = 5
        Me.txtExcelFile.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Capital
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 72)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(513, 40)
        Me.LabelDCS1.TabIndex = 6
        Me.LabelDCS1.Text = "If you have already downloaded the excel template and filled all data," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Choose the excel file her" &
    "e:"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS2
        '
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(513, 37)
        Me.LabelDCS2.TabIndex = 7
        Me.LabelDCS2.Text = "(Click here If you don't have the excel template used for migration)"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExceltemplate
        '
        Me.btnExceltemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExceltemplate.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExceltemplate.Location = New System.Drawing.Point(522, 4)
        Me.btnExceltemplate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExceltemplate.Name = "btnExceltemplate"
        Me.btnExceltemplate.Size = New System.Drawing.Size(175, 29)
        Me.btnExceltemplate.TabIndex = 4
        Me.btnExceltemplate.Text = "Excel Template" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnExceltemplate.UseVisualStyleBackColor = True
        '
        'btnBrowseExcelFile
        '
        Me.btnBrowseExcelFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowseExcelFile.Image = My.Resources.Resources.brows
        Me.btnBrowseExcelFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseExcelFile.Location = New System.Drawing.Point(522, 76)
        Me.btnBrowseExcelFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBrowseExcelFile.Name = "btnBrowseExcelFile"
        Me.btnBrowseExcelFile.Size = New System.Drawing.Size(175, 32)
        Me.btnBrowseExcelFile.TabIndex = 8
        Me.btnBrowseExcelFile.Text = "Browse"
        Me.btnBrowseExcelFile.UseVisualStyleBackColor = True
        '
        'ComboBoxDCS1
        '
        Me.ComboBoxDCS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ComboBoxDCS1.BackColor = System.Drawing.Color.White
        Me.ComboBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS1.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS1.FormattingEnabled = True
        Me.ComboBoxDCS1.Items.AddRange(New Object() {"Select", "Item", "Ledger"})
        Me.ComboBoxDCS1.Location = New System.Drawing.Point(522, 42)
        Me.ComboBoxDCS1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ComboBoxDCS1.Name = "ComboBoxDCS1"
        Me.ComboBoxDCS1.Size = New System.Drawing.Size(175, 29)
        Me.ComboBoxDCS1.StrictItemSelect = False
        Me.ComboBoxDCS1.SuppressNavigation = False
        Me.ComboBoxDCS1.TabIndex = 20
        '
        'ChkAddExcel
        '
        Me.ChkAddExcel.AutoSize = True
        Me.ChkAddExcel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAddExcel.Location = New System.Drawing.Point(522, 115)
        Me.ChkAddExcel.Name = "ChkAddExcel"
        Me.ChkAddExcel.Size = New System.Drawing.Size(160, 24)
        Me.ChkAddExcel.TabIndex = 21
        Me.ChkAddExcel.Text = "Using Multiple Files"
        Me.ChkAddExcel.UseVisualStyleBackColor = True
        '
        'tpgConnection
        '
        Me.tpgConnection.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.tpgConnection.Location = New System.Drawing.Point(4, 30)
        Me.tpgConnection.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgConnection.Name = "tpgConnection"
        Me.tpgConnection.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgConnection.Size = New System.Drawing.Size(706, 200)
        Me.tpgConnection.TabIndex = 1
        Me.tpgConnection.Text = "Connect Server"
        Me.tpgConnection.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 258.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 211.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbCompany, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Label2, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbServer, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtClientID, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnConnect, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblServerConnectionStatus, 2, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.picCompanyConnect, 2, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.picServerConnect, 2, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblConnectionStatus, 2, 6)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 7
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(700, 192)
        Me.TableLayoutPanelDCS2.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(225, 23)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Source SQL Server Instance:"
        '
        'cmbCompany
        '
        Me.cmbCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompany.FocusBackColor = System.Drawing.Color.White
        Me.cmbCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCompany.FormattingEnabled = True
        Me.cmbCompany.Location = New System.Drawing.Point(3, 142)
        Me.cmbCompany.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.Size = New System.Drawing.Size(225, 29)
        Me.cmbCompany.StrictItemSelect = False
        Me.cmbCompany.SuppressNavigation = False
        Me.cmbCompany.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.DisableRightButtonSwap = False
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(3, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.SecondaryText = Nothing
        Me.Label2.Size = New System.Drawing.Size(225, 25)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Select Source Company Name:"
        '
        'cmbServer
        '
        Me.cmbServer.BackColor = System.Drawing.Color.White
        Me.cmbServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbServer.FocusBackColor = System.Drawing.Color.White
        Me.cmbServer.FocusForeColor = System.Drawing.Color.Black
        Me.cmbServer.ForeColor = System.Drawing.Color.Black
        Me.cmbServer.FormattingEnabled = True
        Me.cmbServer.Location = New System.Drawing.Point(3, 30)
        Me.cmbServer.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cmbServer.Name = "cmbServer"
        Me.cmbServer.Size = New System.Drawing.Size(225, 29)
        Me.cmbServer.StrictItemSelect = False
        Me.cmbServer.SuppressNavigation = False
        Me.cmbServer.TabIndex = 19
        '
        'txtClientID
        '
        Me.txtClientID.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtClientID.DecimalPlaces = 0
        Me.txtClientID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClientID.FocusBackColor = System.Drawing.Color.White
        Me.txtClientID.FocusForeColor = System.Drawing.Color.Black
        Me.txtClientID.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtClientID.InlineText = Nothing
        Me.txtClientID.IsNegativeAllowed = False
        Me.txtClientID.Location = New System.Drawing.Point(3, 83)
        Me.txtClientID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClientID.MaxLines = 0.0R
        Me.txtClientID.MaxValue = 0.0R
        Me.txtClientID.MinValue = 0.0R
        Me.txtClientID.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtClientID.Name = "txtClientID"
        Me.txtClientID.ShowSearchButton = False
        Me.txtClientID.Size = New System.Drawing.Size(225, 30)
        Me.txtClientID.SuppressNavigation = False
        Me.txtClientID.TabIndex = 25
        Me.txtClientID.Text = "DEFAULT"
        Me.txtClientID.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Capital
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.DisableRightButtonSwap = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(3, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.SecondaryText = Nothing
        Me.Label3.Size = New System.Drawing.Size(225, 23)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Client ID:"
        '
        'btnConnect
        '
        Me.btnConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConnect.Location = New System.Drawing.Point(234, 60)
        Me.btnConnect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnConnect.Name = "btnConnect"
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.btnConnect, 2)
        Me.btnConnect.Size = New System.Drawing.Size(252, 48)
        Me.btnConnect.TabIndex = 23
        Me.btnConnect.Text = "Click to establish a connection with Server"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'lblServerConnectionStatus
        '
        Me.lblServerConnectionStatus.BackColor = System.Drawing.Color.DimGray
        Me.lblServerConnectionStatus.DisableRightButtonSwap = False
        Me.lblServerConnectionStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerConnectionStatus.ForeColor = System.Drawing.Color.White
        Me.lblServerConnectionStatus.Location = New System.Drawing.Point(492, 79)
        Me.lblServerConnectionStatus.Name = "lblServerConnectionStatus"
        Me.lblServerConnectionStatus.SecondaryText = Nothing
        Me.lblServerConnectionStatus.Size = New System.Drawing.Size(204, 19)
        Me.lblServerConnectionStatus.TabIndex = 27
        Me.lblServerConnectionStatus.Text = "Server Not Connected"
        '
        'picCompanyConnect
        '
        Me.picCompanyConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picCompanyConnect.Image = My.Resources.Resources.DB_Disconnect
        Me.picCompanyConnect.Location = New System.Drawing.Point(492, 116)
        Me.picCompanyConnect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picCompanyConnect.Name = "picCompanyConnect"
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.picCompanyConnect, 2)
        Me.picCompanyConnect.Size = New System.Drawing.Size(205, 49)
        Me.picCompanyConnect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCompanyConnect.TabIndex = 29
        Me.picCompanyConnect.TabStop = False
        '
        'picServerConnect
        '
        Me.picServerConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picServerConnect.Image = My.Resources.Resources.DB_Disconnect
        Me.picServerConnect.Location = New System.Drawing.Point(492, 4)
        Me.picServerConnect.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picServerConnect.Name = "picServerConnect"
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.picServerConnect, 2)
        Me.picServerConnect.Size = New System.Drawing.Size(205, 48)
        Me.picServerConnect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServerConnect.TabIndex = 28
        Me.picServerConnect.TabStop = False
        '
        'lblConnectionStatus
        '
        Me.lblConnectionStatus.BackColor = System.Drawing.Color.DimGray
        Me.lblConnectionStatus.DisableRightButtonSwap = False
        Me.lblConnectionStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionStatus.ForeColor = System.Drawing.Color.White
        Me.lblConnectionStatus.Location = New System.Drawing.Point(492, 169)
        Me.lblConnectionStatus.Name = "lblConnectionStatus"
        Me.lblConnectionStatus.SecondaryText = Nothing
        Me.lblConnectionStatus.Size = New System.Drawing.Size(204, 23)
        Me.lblConnectionStatus.TabIndex = 24
        Me.lblConnectionStatus.Text = "Not Connected"
        '
        'tpgImportData
        '
        Me.tpgImportData.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.tpgImportData.Location = New System.Drawing.Point(4, 30)
        Me.tpgImportData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgImportData.Name = "tpgImportData"
        Me.tpgImportData.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgImportData.Size = New System.Drawing.Size(706, 200)
        Me.tpgImportData.TabIndex = 2
        Me.tpgImportData.Text = "Validate Data"
        Me.tpgImportData.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 2
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.pbTemp, 0, 3)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblImportStatus, 0, 2)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.dgvExcel, 0, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.TableLayoutPanelDCS7, 0, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 4
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(700, 192)
        Me.TableLayoutPanelDCS3.TabIndex = 30
        '
        'pbTemp
        '
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.pbTemp, 3)
        Me.pbTemp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbTemp.Location = New System.Drawing.Point(3, 170)
        Me.pbTemp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pbTemp.Name = "pbTemp"
        Me.pbTemp.Size = New System.Drawing.Size(694, 18)
        Me.pbTemp.TabIndex = 32
        '
        'lblImportStatus
        '
        Me.lblImportStatus.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.lblImportStatus, 2)
        Me.lblImportStatus.DisableRightButtonSwap = False
        Me.lblImportStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImportStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportStatus.ForeColor = System.Drawing.Color.White
        Me.lblImportStatus.Location = New System.Drawing.Point(3, 140)
        Me.lblImportStatus.Name = "lblImportStatus"
        Me.lblImportStatus.SecondaryText = Nothing
        Me.lblImportStatus.Size = New System.Drawing.Size(694, 26)
        Me.lblImportStatus.TabIndex = 29
        Me.lblImportStatus.Text = "Total : "
        '
        'dgvExcel
        '
        Me.dgvExcel.AllowUserToDeleteRows = False
        Me.dgvExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.dgvExcel, 2)
        Me.dgvExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExcel.Location = New System.Drawing.Point(3, 52)
        Me.dgvExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvExcel.Name = "dgvExcel"
        Me.dgvExcel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvExcel.Size = New System.Drawing.Size(694, 84)
        Me.dgvExcel.TabIndex = 14
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 5
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.TableLayoutPanelDCS7, 2)
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.24138!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.68965!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.68965!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.68965!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.68965!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.lblTempMigration, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnImportData, 4, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnOpenMigration, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnImportToTempTable, 2, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnMultipleExcel, 3, 0)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 1
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(694, 40)
        Me.TableLayoutPanelDCS7.TabIndex = 33
        '
        'lblTempMigration
        '
        Me.lblTempMigration.AutoSize = True
        Me.lblTempMigration.DisableRightButtonSwap = False
        Me.lblTempMigration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTempMigration.Location = New System.Drawing.Point(3, 0)
        Me.lblTempMigration.Name = "lblTempMigration"
        Me.lblTempMigration.SecondaryText = Nothing
        Me.lblTempMigration.Size = New System.Drawing.Size(113, 40)
        Me.lblTempMigration.TabIndex = 0
        Me.lblTempMigration.Text = "No data found in temporary table. Please do fresh migration."
        Me.lblTempMigration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnImportData
        '
        Me.btnImportData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImportData.Image = My.Resources.Resources.refreshsmall
        Me.btnImportData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportData.Location = New System.Drawing.Point(551, 4)
        Me.btnImportData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportData.Name = "btnImportData"
        Me.btnImportData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnImportData.Size = New System.Drawing.Size(140, 32)
        Me.btnImportData.TabIndex = 13
        Me.btnImportData.Text = "Refresh Data From <Company>"
        Me.btnImportData.UseVisualStyleBackColor = True
        '
        'btnOpenMigration
        '
        Me.btnOpenMigration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOpenMigration.Enabled = False
        Me.btnOpenMigration.Location = New System.Drawing.Point(122, 4)
        Me.btnOpenMigration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOpenMigration.Name = "btnOpenMigration"
        Me.btnOpenMigration.Size = New System.Drawing.Size(137, 32)
        Me.btnOpenMigration.TabIndex = 1
        Me.btnOpenMigration.Text = "Open Temp Details For Migration"
        Me.btnOpenMigration.UseVisualStyleBackColor = True
        Me.btnOpenMigration.Visible = False
        '
        'btnImportToTempTable
        '
        Me.btnImportToTempTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnImportToTempTable.Enabled = False
        Me.btnImportToTempTable.Location = New System.Drawing.Point(265, 4)
        Me.btnImportToTempTable.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnImportToTempTable.Name = "btnImportToTempTable"
        Me.btnImportToTempTable.Size = New System.Drawing.Size(137, 32)
        Me.btnImportToTempTable.TabIndex = 33
        Me.btnImportToTempTable.Text = "Validate Data"
        Me.btnImportToTempTable.UseVisualStyleBackColor = True
        '
        'btnMultipleExcel
        '
        Me.btnMultipleExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMultipleExcel.Enabled = False
        Me.btnMultipleExcel.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultipleExcel.Location = New System.Drawing.Point(408, 4)
        Me.btnMultipleExcel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMultipleExcel.Name = "btnMultipleExcel"
        Me.btnMultipleExcel.Size = New System.Drawing.Size(137, 32)
        Me.btnMultipleExcel.TabIndex = 34
        Me.btnMultipleExcel.Text = "UploadMultipleFiles"
        Me.btnMultipleExcel.UseVisualStyleBackColor = True
        '
        'tpgMigrate
        '
        Me.tpgMigrate.Controls.Add(Me.TableLayoutPanelDCS5)
        Me.tpgMigrate.Location = New System.Drawing.Point(4, 30)
        Me.tpgMigrate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgMigrate.Name = "tpgMigrate"
        Me.tpgMigrate.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tpgMigrate.Size = New System.Drawing.Size(706, 200)
        Me.tpgMigrate.TabIndex = 3
        Me.tpgMigrate.Text = "Migrate Data"
        Me.tpgMigrate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 3
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 224.0!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.pbSubMigration, 0, 3)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.pbMigrate, 0, 2)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.dgvMigrationTable, 0, 1)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.lblMigrateStatus, 1, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnMigrate, 0, 0)
        Me.TableLayoutPanelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 4
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(700, 192)
        Me.TableLayoutPanelDCS5.TabIndex = 29
        '
        'pbSubMigration
        '
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.pbSubMigration, 3)
        Me.pbSubMigration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbSubMigration.Location = New System.Drawing.Point(3, 169)
        Me.pbSubMigration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pbSubMigration.Name = "pbSubMigration"
        Me.pbSubMigration.Size = New System.Drawing.Size(694, 19)
        Me.pbSubMigration.TabIndex = 32
        '
        'pbMigrate
        '
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.pbMigrate, 3)
        Me.pbMigrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbMigrate.Location = New System.Drawing.Point(3, 140)
        Me.pbMigrate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pbMigrate.Name = "pbMigrate"
        Me.pbMigrate.Size = New System.Drawing.Size(694, 21)
        Me.pbMigrate.TabIndex = 31
        '
        'dgvMigrationTable
        '
        Me.dgvMigrationTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.dgvMigrationTable, 3)
        Me.dgvMigrationTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMigrationTable.Location = New System.Drawing.Point(3, 40)
        Me.dgvMigrationTable.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvMigrationTable.Name = "dgvMigrationTable"
        Me.dgvMigrationTable.Size = New System.Drawing.Size(694, 92)
        Me.dgvMigrationTable.TabIndex = 17
        '
        'lblMigrateStatus
        '
        Me.lblMigrateStatus.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanelDCS5.SetColumnSpan(Me.lblMigrateStatus, 2)
        Me.lblMigrateStatus.DisableRightButtonSwap = False
        Me.lblMigrateStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMigrateStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMigrateStatus.ForeColor = System.Drawing.Color.White
        Me.lblMigrateStatus.Location = New System.Drawing.Point(241, 0)
        Me.lblMigrateStatus.Name = "lblMigrateStatus"
        Me.lblMigrateStatus.SecondaryText = Nothing
        Me.lblMigrateStatus.Size = New System.Drawing.Size(456, 36)
        Me.lblMigrateStatus.TabIndex = 28
        Me.lblMigrateStatus.Text = "Data Not Imported"
        Me.lblMigrateStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMigrate
        '
        Me.btnMigrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMigrate.Location = New System.Drawing.Point(3, 4)
        Me.btnMigrate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMigrate.Name = "btnMigrate"
        Me.btnMigrate.Size = New System.Drawing.Size(232, 28)
        Me.btnMigrate.TabIndex = 16
        Me.btnMigrate.Text = "Finalise Migration"
        Me.btnMigrate.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.Location = New System.Drawing.Point(361, 415)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(198, 43)
        Me.btnPrevious.TabIndex = 2
        Me.btnPrevious.Text = "<< Prev"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.Location = New System.Drawing.Point(565, 415)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(169, 43)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "Next >>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnFinish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFinish.Enabled = False
        Me.btnFinish.Location = New System.Drawing.Point(740, 415)
        Me.btnFinish.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(156, 43)
        Me.btnFinish.TabIndex = 4
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'tgsAmendData
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.tgsAmendData, 2)
        Me.tgsAmendData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsAmendData.Location = New System.Drawing.Point(3, 415)
        Me.tgsAmendData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tgsAmendData.Name = "tgsAmendData"
        Me.tgsAmendData.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsAmendData.OffText = "Clear And Fill Data (All data will be imported as New Data)"
        Me.tgsAmendData.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsAmendData.OnForeColor = System.Drawing.Color.Green
        Me.tgsAmendData.OnText = "Amend Data (Data will be amended to existing data.)"
        Me.tgsAmendData.Size = New System.Drawing.Size(352, 43)
        Me.tgsAmendData.TabIndex = 7
        '
        'dgvMigrationType
        '
        Me.dgvMigrationType.AllowUserToOrderColumns = True
        Me.dgvMigrationType.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvMigrationType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMigrationType.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvMigrationType.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMigrationType.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.dgvMigrationType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMigrationType.Location = New System.Drawing.Point(3, 5)
        Me.dgvMigrationType.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dgvMigrationType.MinimumSize = New System.Drawing.Size(14, 0)
        Me.dgvMigrationType.Name = "dgvMigrationType"
        Me.dgvMigrationType.ReadOnly = True
        Me.dgvMigrationType.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvMigrationType.RowHeadersVisible = False
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dgvMigrationType, 3)
        Me.dgvMigrationType.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvMigrationType.Size = New System.Drawing.Size(173, 401)
        Me.dgvMigrationType.TabIndex = 8
        '
        'Column1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.MediumTurquoise
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column1.HeaderText = "Setttings"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 5
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.93394!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.93394!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.73169!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.52593!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.87449!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvMigrationType, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tabMigration, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvLog, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnFinish, 4, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnNext, 3, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnPrevious, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tgsAmendData, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DgvStockItm, 0, 4)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 5
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 169.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(899, 488)
        Me.TableLayoutPanelDCS1.TabIndex = 9
        '
        'dgvLog
        '
        Me.dgvLog.AllowUserToDeleteRows = False
        Me.dgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateTime, Me.ActivityLog})
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dgvLog, 4)
        Me.dgvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLog.Location = New System.Drawing.Point(182, 246)
        Me.dgvLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvLog.Name = "dgvLog"
        Me.dgvLog.ReadOnly = True
        Me.dgvLog.Size = New System.Drawing.Size(714, 161)
        Me.dgvLog.TabIndex = 31
        '
        'DateTime
        '
        Me.DateTime.Frozen = True
        Me.DateTime.HeaderText = "Date & Time"
        Me.DateTime.Name = "DateTime"
        Me.DateTime.ReadOnly = True
        '
        'ActivityLog
        '
        Me.ActivityLog.Frozen = True
        Me.ActivityLog.HeaderText = "Activity Log"
        Me.ActivityLog.Name = "ActivityLog"
        Me.ActivityLog.ReadOnly = True
        '
        'DgvStockItm
        '
        Me.DgvStockItm.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvStockItm.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DgvStockItm.Location = New System.Drawing.Point(3, 465)
        Me.DgvStockItm.Name = "DgvStockItm"
        Me.DgvStockItm.Size = New System.Drawing.Size(173, 20)
        Me.DgvStockItm.TabIndex = 32
        Me.DgvStockItm.Visible = False
        '
        'pnlLog
        '
        Me.pnlLog.Controls.Add(Me.btnHideLog)
        Me.pnlLog.Controls.Add(Me.txtLOG)
        Me.pnlLog.Location = New System.Drawing.Point(274, 505)
        Me.pnlLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlLog.Name = "pnlLog"
        Me.pnlLog.Size = New System.Drawing.Size(882, 217)
        Me.pnlLog.TabIndex = 10
        Me.pnlLog.Visible = False
        '
        'btnHideLog
        '
        Me.btnHideLog.Location = New System.Drawing.Point(723, 171)
        Me.btnHideLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnHideLog.Name = "btnHideLog"
        Me.btnHideLog.Size = New System.Drawing.Size(147, 35)
        Me.btnHideLog.TabIndex = 1
        Me.btnHideLog.Text = "Hide"
        Me.btnHideLog.UseVisualStyleBackColor = True
        '
        'txtLOG
        '
        Me.txtLOG.BackColor = System.Drawing.Color.White
        Me.txtLOG.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.txtLOG.DecimalPlaces = 0
        Me.txtLOG.FocusBackColor = System.Drawing.Color.White
        Me.txtLOG.FocusForeColor = System.Drawing.Color.Black
        Me.txtLOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtLOG.ForeColor = System.Drawing.Color.Silver
        Me.txtLOG.InlineText = Nothing
        Me.txtLOG.IsNegativeAllowed = False
        Me.txtLOG.Location = New System.Drawing.Point(12, 14)
        Me.txtLOG.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLOG.MaxLines = 0.0R
        Me.txtLOG.MaxValue = 0.0R
        Me.txtLOG.MinValue = 0.0R
        Me.txtLOG.Multiline = True
        Me.txtLOG.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLOG.Name = "txtLOG"
        Me.txtLOG.ReadOnly = True
        Me.txtLOG.ShowSearchButton = False
        Me.txtLOG.Size = New System.Drawing.Size(858, 150)
        Me.txtLOG.SuppressNavigation = False
        Me.txtLOG.TabIndex = 0
        Me.txtLOG.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Capital
        '
        'frmDataMigration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 488)
        Me.Controls.Add(Me.pnlLog)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmDataMigration"
        Me.Text = "Data Migration"
        Me.tabMigration.ResumeLayout(False)
        Me.tpgWelcome.ResumeLayout(False)
        Me.tlpWelcome.ResumeLayout(False)
        Me.tlpWelcome.PerformLayout()
        Me.tpgExcel.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.tpgConnection.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        CType(Me.picCompanyConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServerConnect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgImportData.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        CType(Me.dgvExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.tpgMigrate.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        CType(Me.dgvMigrationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMigrationType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvStockItm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLog.ResumeLayout(False)
        Me.pnlLog.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
