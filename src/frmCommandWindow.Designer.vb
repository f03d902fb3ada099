Partial Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandWindow))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpMaintanance = New System.Windows.Forms.TabPage()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.btnArbic = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.btnUpdateLedger = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.BtnAccCurBalance = New System.Windows.Forms.Button()
        Me.cmdConvertToVSDate = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.cmdConvertToMain = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.btnDisableMobileSync = New System.Windows.Forms.Button()
        Me.btnEnableMobileSync = New System.Windows.Forms.Button()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.cmdJson = New System.Windows.Forms.Button()
        Me.btnCriticalupdate = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CMDMOBILEDB = New System.Windows.Forms.Button()
        Me.btnClearAllData = New System.Windows.Forms.Button()
        Me.btnOldupdate = New System.Windows.Forms.Button()
        Me.cmdAccRestructure = New System.Windows.Forms.Button()
        Me.btnStockQty = New System.Windows.Forms.Button()
        Me.btnVoucher = New System.Windows.Forms.Button()
        Me.btnTrigger = New System.Windows.Forms.Button()
        Me.btnClearTransactions = New System.Windows.Forms.Button()
        Me.btnViews = New System.Windows.Forms.Button()
        Me.btnSetforeignkeys = New System.Windows.Forms.Button()
        Me.cmdUpdateDatabase = New System.Windows.Forms.Button()
        Me.tpQueryAnalyser = New System.Windows.Forms.TabPage()
        Me.btnIntegritycheck = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btncheckdb = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.DvgData = New System.Windows.Forms.DataGridView()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.txtQuery = New DCSCustomControls.TextBoxDCS()
        Me.tpAdvancedChecking = New System.Windows.Forms.TabPage()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.txtCompanyCode = New System.Windows.Forms.TextBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.txtprefix = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtIndex = New System.Windows.Forms.TextBox()
        Me.btnresaveitem = New System.Windows.Forms.Button()
        Me.btnFullSave = New System.Windows.Forms.Button()
        Me.btnSyncAllStock = New System.Windows.Forms.Button()
        Me.cmdGrossAmt = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStocktransfer = New System.Windows.Forms.CheckBox()
        Me.chkSales = New System.Windows.Forms.CheckBox()
        Me.chkPurchase = New System.Windows.Forms.CheckBox()
        Me.chkOpening = New System.Windows.Forms.CheckBox()
        Me.chkBaseCrateTaxInclusive = New System.Windows.Forms.CheckBox()
        Me.chkCRateTaxInclusive = New System.Windows.Forms.CheckBox()
        Me.chkBaseCrate = New System.Windows.Forms.CheckBox()
        Me.chkCrate = New System.Windows.Forms.CheckBox()
        Me.btnCostUpdation = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkResaveCustomerOfferOnly = New System.Windows.Forms.CheckBox()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnbaseBatchUnique = New System.Windows.Forms.Button()
        Me.btnTouchBatchPatch = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnTra = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClearIntegrity = New System.Windows.Forms.Button()
        Me.chkEnableTriger = New System.Windows.Forms.CheckBox()
        Me.btnEnableDisableTrigger = New System.Windows.Forms.Button()
        Me.btncorrectstockidissue = New System.Windows.Forms.Button()
        Me.btnFlexpirnt = New System.Windows.Forms.Button()
        Me.btnUnlock = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnBatchCodeReset = New System.Windows.Forms.Button()
        Me.ResaveAccounts = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.cboVchtype = New DCSCustomControls.ComboBoxDCS()
        Me.BtnStockPatch = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.tpUserCreation = New System.Windows.Forms.TabPage()
        Me.lblItemName = New DCSCustomControls.LabelDCS()
        Me.txtUserNameDB = New DCSCustomControls.TextBoxDCS()
        Me.lblItemCode = New DCSCustomControls.LabelDCS()
        Me.txtPasswordDB = New DCSCustomControls.TextBoxDCS()
        Me.btnReadOnly = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TabControl1.SuspendLayout()
        Me.tpMaintanance.SuspendLayout()
        Me.tpQueryAnalyser.SuspendLayout()
        CType(Me.DvgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAdvancedChecking.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tpUserCreation.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpMaintanance)
        Me.TabControl1.Controls.Add(Me.tpQueryAnalyser)
        Me.TabControl1.Controls.Add(Me.tpAdvancedChecking)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tpUserCreation)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1140, 593)
        Me.TabControl1.TabIndex = 0
        '
        'tpMaintanance
        '
        Me.tpMaintanance.Controls.Add(Me.Button17)
        Me.tpMaintanance.Controls.Add(Me.Button15)
        Me.tpMaintanance.Controls.Add(Me.btnArbic)
        Me.tpMaintanance.Controls.Add(Me.Button14)
        Me.tpMaintanance.Controls.Add(Me.Button13)
        Me.tpMaintanance.Controls.Add(Me.Button12)
        Me.tpMaintanance.Controls.Add(Me.Button11)
        Me.tpMaintanance.Controls.Add(Me.btnUpdateLedger)
        Me.tpMaintanance.Controls.Add(Me.Button10)
        Me.tpMaintanance.Controls.Add(Me.BtnAccCurBalance)
        Me.tpMaintanance.Controls.Add(Me.cmdConvertToVSDate)
        Me.tpMaintanance.Controls.Add(Me.Button9)
        Me.tpMaintanance.Controls.Add(Me.cmdConvertToMain)
        Me.tpMaintanance.Controls.Add(Me.Button8)
        Me.tpMaintanance.Controls.Add(Me.btnDisableMobileSync)
        Me.tpMaintanance.Controls.Add(Me.btnEnableMobileSync)
        Me.tpMaintanance.Controls.Add(Me.LabelDCS11)
        Me.tpMaintanance.Controls.Add(Me.cmdJson)
        Me.tpMaintanance.Controls.Add(Me.btnCriticalupdate)
        Me.tpMaintanance.Controls.Add(Me.Button1)
        Me.tpMaintanance.Controls.Add(Me.CMDMOBILEDB)
        Me.tpMaintanance.Controls.Add(Me.btnClearAllData)
        Me.tpMaintanance.Controls.Add(Me.btnOldupdate)
        Me.tpMaintanance.Controls.Add(Me.cmdAccRestructure)
        Me.tpMaintanance.Controls.Add(Me.btnStockQty)
        Me.tpMaintanance.Controls.Add(Me.btnVoucher)
        Me.tpMaintanance.Controls.Add(Me.btnTrigger)
        Me.tpMaintanance.Controls.Add(Me.btnClearTransactions)
        Me.tpMaintanance.Controls.Add(Me.btnViews)
        Me.tpMaintanance.Controls.Add(Me.btnSetforeignkeys)
        Me.tpMaintanance.Controls.Add(Me.cmdUpdateDatabase)
        Me.tpMaintanance.Location = New System.Drawing.Point(4, 25)
        Me.tpMaintanance.Margin = New System.Windows.Forms.Padding(4)
        Me.tpMaintanance.Name = "tpMaintanance"
        Me.tpMaintanance.Padding = New System.Windows.Forms.Padding(4)
        Me.tpMaintanance.Size = New System.Drawing.Size(1132, 564)
        Me.tpMaintanance.TabIndex = 0
        Me.tpMaintanance.Text = "Maintenance"
        Me.tpMaintanance.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(650, 476)
        Me.Button17.Margin = New System.Windows.Forms.Padding(4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(139, 63)
        Me.Button17.TabIndex = 34
        Me.Button17.Text = "State Updation (Only Maharastra)"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(650, 398)
        Me.Button15.Margin = New System.Windows.Forms.Padding(4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(139, 63)
        Me.Button15.TabIndex = 33
        Me.Button15.Text = "Batch Code Updation"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'btnArbic
        '
        Me.btnArbic.Location = New System.Drawing.Point(650, 327)
        Me.btnArbic.Margin = New System.Windows.Forms.Padding(4)
        Me.btnArbic.Name = "btnArbic"
        Me.btnArbic.Size = New System.Drawing.Size(139, 63)
        Me.btnArbic.TabIndex = 32
        Me.btnArbic.Text = "Convert To Arabic"
        Me.btnArbic.UseVisualStyleBackColor = True
        Me.btnArbic.Visible = False
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(650, 247)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(139, 63)
        Me.Button14.TabIndex = 31
        Me.Button14.Text = "Pro To Customer " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Point Updation"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(650, 169)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(139, 63)
        Me.Button13.TabIndex = 30
        Me.Button13.Text = "Pro To Valnorio SRate Updation"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(635, 89)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(169, 63)
        Me.Button12.TabIndex = 29
        Me.Button12.Text = "Clear All Items With Out Stock"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(650, 18)
        Me.Button11.Margin = New System.Windows.Forms.Padding(4)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(139, 63)
        Me.Button11.TabIndex = 28
        Me.Button11.Text = "Migrate Stock To Valnorio"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'btnUpdateLedger
        '
        Me.btnUpdateLedger.Location = New System.Drawing.Point(351, 347)
        Me.btnUpdateLedger.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdateLedger.Name = "btnUpdateLedger"
        Me.btnUpdateLedger.Size = New System.Drawing.Size(276, 63)
        Me.btnUpdateLedger.TabIndex = 27
        Me.btnUpdateLedger.Text = "Update Ledger Duplication"
        Me.btnUpdateLedger.UseVisualStyleBackColor = True
        Me.btnUpdateLedger.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(827, 423)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(292, 55)
        Me.Button10.TabIndex = 26
        Me.Button10.Text = "update ledger balance"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'BtnAccCurBalance
        '
        Me.BtnAccCurBalance.Location = New System.Drawing.Point(39, 347)
        Me.BtnAccCurBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAccCurBalance.Name = "BtnAccCurBalance"
        Me.BtnAccCurBalance.Size = New System.Drawing.Size(276, 63)
        Me.BtnAccCurBalance.TabIndex = 24
        Me.BtnAccCurBalance.Text = "Fix Current Balance"
        Me.BtnAccCurBalance.UseVisualStyleBackColor = True
        Me.BtnAccCurBalance.Visible = False
        '
        'cmdConvertToVSDate
        '
        Me.cmdConvertToVSDate.Location = New System.Drawing.Point(343, 487)
        Me.cmdConvertToVSDate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConvertToVSDate.Name = "cmdConvertToVSDate"
        Me.cmdConvertToVSDate.Size = New System.Drawing.Size(284, 52)
        Me.cmdConvertToVSDate.TabIndex = 23
        Me.cmdConvertToVSDate.Text = "Convert To Vikram sampath date"
        Me.cmdConvertToVSDate.UseVisualStyleBackColor = True
        Me.cmdConvertToVSDate.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(904, 505)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(125, 47)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "LED8 Test"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'cmdConvertToMain
        '
        Me.cmdConvertToMain.Location = New System.Drawing.Point(343, 427)
        Me.cmdConvertToMain.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConvertToMain.Name = "cmdConvertToMain"
        Me.cmdConvertToMain.Size = New System.Drawing.Size(284, 52)
        Me.cmdConvertToMain.TabIndex = 21
        Me.cmdConvertToMain.Text = "Convert To Main"
        Me.cmdConvertToMain.UseVisualStyleBackColor = True
        Me.cmdConvertToMain.Visible = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(827, 247)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(292, 55)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "Add Card MOP"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'btnDisableMobileSync
        '
        Me.btnDisableMobileSync.Location = New System.Drawing.Point(857, 383)
        Me.btnDisableMobileSync.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDisableMobileSync.Name = "btnDisableMobileSync"
        Me.btnDisableMobileSync.Size = New System.Drawing.Size(172, 33)
        Me.btnDisableMobileSync.TabIndex = 19
        Me.btnDisableMobileSync.Text = "Disable Mobile Sync"
        Me.btnDisableMobileSync.UseVisualStyleBackColor = True
        '
        'btnEnableMobileSync
        '
        Me.btnEnableMobileSync.Location = New System.Drawing.Point(857, 342)
        Me.btnEnableMobileSync.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnableMobileSync.Name = "btnEnableMobileSync"
        Me.btnEnableMobileSync.Size = New System.Drawing.Size(217, 33)
        Me.btnEnableMobileSync.TabIndex = 18
        Me.btnEnableMobileSync.Text = "Enable Mobile Sync First Time"
        Me.btnEnableMobileSync.UseVisualStyleBackColor = True
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Location = New System.Drawing.Point(4, 543)
        Me.LabelDCS11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(155, 17)
        Me.LabelDCS11.TabIndex = 17
        Me.LabelDCS11.Text = "Counter Closing Report"
        '
        'cmdJson
        '
        Me.cmdJson.Location = New System.Drawing.Point(69, 460)
        Me.cmdJson.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdJson.Name = "cmdJson"
        Me.cmdJson.Size = New System.Drawing.Size(165, 42)
        Me.cmdJson.TabIndex = 16
        Me.cmdJson.Text = "J son"
        Me.cmdJson.UseVisualStyleBackColor = True
        '
        'btnCriticalupdate
        '
        Me.btnCriticalupdate.Location = New System.Drawing.Point(343, 284)
        Me.btnCriticalupdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCriticalupdate.Name = "btnCriticalupdate"
        Me.btnCriticalupdate.Size = New System.Drawing.Size(284, 55)
        Me.btnCriticalupdate.TabIndex = 15
        Me.btnCriticalupdate.Text = "Critical Update"
        Me.btnCriticalupdate.UseVisualStyleBackColor = True
        Me.btnCriticalupdate.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 277)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(276, 63)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Flood Cess updation"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'CMDMOBILEDB
        '
        Me.CMDMOBILEDB.Location = New System.Drawing.Point(827, 148)
        Me.CMDMOBILEDB.Margin = New System.Windows.Forms.Padding(4)
        Me.CMDMOBILEDB.Name = "CMDMOBILEDB"
        Me.CMDMOBILEDB.Size = New System.Drawing.Size(292, 65)
        Me.CMDMOBILEDB.TabIndex = 13
        Me.CMDMOBILEDB.Text = "Solbedex Connect"
        Me.CMDMOBILEDB.UseVisualStyleBackColor = True
        '
        'btnClearAllData
        '
        Me.btnClearAllData.Location = New System.Drawing.Point(827, 85)
        Me.btnClearAllData.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearAllData.Name = "btnClearAllData"
        Me.btnClearAllData.Size = New System.Drawing.Size(292, 55)
        Me.btnClearAllData.TabIndex = 12
        Me.btnClearAllData.Text = "Clear All Data"
        Me.btnClearAllData.UseVisualStyleBackColor = True
        '
        'btnOldupdate
        '
        Me.btnOldupdate.Location = New System.Drawing.Point(343, 22)
        Me.btnOldupdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOldupdate.Name = "btnOldupdate"
        Me.btnOldupdate.Size = New System.Drawing.Size(284, 55)
        Me.btnOldupdate.TabIndex = 11
        Me.btnOldupdate.Text = "Old Update database"
        Me.btnOldupdate.UseVisualStyleBackColor = True
        '
        'cmdAccRestructure
        '
        Me.cmdAccRestructure.Location = New System.Drawing.Point(39, 210)
        Me.cmdAccRestructure.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAccRestructure.Name = "cmdAccRestructure"
        Me.cmdAccRestructure.Size = New System.Drawing.Size(276, 63)
        Me.cmdAccRestructure.TabIndex = 10
        Me.cmdAccRestructure.Text = "Restructure Accounts"
        Me.cmdAccRestructure.UseVisualStyleBackColor = True
        Me.cmdAccRestructure.Visible = False
        '
        'btnStockQty
        '
        Me.btnStockQty.Location = New System.Drawing.Point(343, 210)
        Me.btnStockQty.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStockQty.Name = "btnStockQty"
        Me.btnStockQty.Size = New System.Drawing.Size(284, 55)
        Me.btnStockQty.TabIndex = 8
        Me.btnStockQty.Text = "UpdateStockQty"
        Me.btnStockQty.UseVisualStyleBackColor = True
        Me.btnStockQty.Visible = False
        '
        'btnVoucher
        '
        Me.btnVoucher.Location = New System.Drawing.Point(343, 148)
        Me.btnVoucher.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVoucher.Name = "btnVoucher"
        Me.btnVoucher.Size = New System.Drawing.Size(284, 55)
        Me.btnVoucher.TabIndex = 7
        Me.btnVoucher.Text = "Voucher"
        Me.btnVoucher.UseVisualStyleBackColor = True
        Me.btnVoucher.Visible = False
        '
        'btnTrigger
        '
        Me.btnTrigger.Location = New System.Drawing.Point(343, 85)
        Me.btnTrigger.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTrigger.Name = "btnTrigger"
        Me.btnTrigger.Size = New System.Drawing.Size(284, 55)
        Me.btnTrigger.TabIndex = 5
        Me.btnTrigger.Text = "Trigger Creation"
        Me.btnTrigger.UseVisualStyleBackColor = True
        Me.btnTrigger.Visible = False
        '
        'btnClearTransactions
        '
        Me.btnClearTransactions.Location = New System.Drawing.Point(827, 22)
        Me.btnClearTransactions.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearTransactions.Name = "btnClearTransactions"
        Me.btnClearTransactions.Size = New System.Drawing.Size(292, 55)
        Me.btnClearTransactions.TabIndex = 4
        Me.btnClearTransactions.Text = "Clear Transactions"
        Me.btnClearTransactions.UseVisualStyleBackColor = True
        '
        'btnViews
        '
        Me.btnViews.Location = New System.Drawing.Point(39, 148)
        Me.btnViews.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViews.Name = "btnViews"
        Me.btnViews.Size = New System.Drawing.Size(276, 63)
        Me.btnViews.TabIndex = 3
        Me.btnViews.Text = "Views"
        Me.btnViews.UseVisualStyleBackColor = True
        Me.btnViews.Visible = False
        '
        'btnSetforeignkeys
        '
        Me.btnSetforeignkeys.Location = New System.Drawing.Point(39, 85)
        Me.btnSetforeignkeys.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetforeignkeys.Name = "btnSetforeignkeys"
        Me.btnSetforeignkeys.Size = New System.Drawing.Size(276, 63)
        Me.btnSetforeignkeys.TabIndex = 2
        Me.btnSetforeignkeys.Text = "Set foreign keys"
        Me.btnSetforeignkeys.UseVisualStyleBackColor = True
        Me.btnSetforeignkeys.Visible = False
        '
        'cmdUpdateDatabase
        '
        Me.cmdUpdateDatabase.Location = New System.Drawing.Point(39, 22)
        Me.cmdUpdateDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUpdateDatabase.Name = "cmdUpdateDatabase"
        Me.cmdUpdateDatabase.Size = New System.Drawing.Size(276, 63)
        Me.cmdUpdateDatabase.TabIndex = 0
        Me.cmdUpdateDatabase.Text = "Update database"
        Me.cmdUpdateDatabase.UseVisualStyleBackColor = True
        '
        'tpQueryAnalyser
        '
        Me.tpQueryAnalyser.Controls.Add(Me.btnIntegritycheck)
        Me.tpQueryAnalyser.Controls.Add(Me.btnExcel)
        Me.tpQueryAnalyser.Controls.Add(Me.btncheckdb)
        Me.tpQueryAnalyser.Controls.Add(Me.ComboBox1)
        Me.tpQueryAnalyser.Controls.Add(Me.DvgData)
        Me.tpQueryAnalyser.Controls.Add(Me.btnClear)
        Me.tpQueryAnalyser.Controls.Add(Me.btnExecute)
        Me.tpQueryAnalyser.Controls.Add(Me.txtQuery)
        Me.tpQueryAnalyser.Location = New System.Drawing.Point(4, 25)
        Me.tpQueryAnalyser.Margin = New System.Windows.Forms.Padding(4)
        Me.tpQueryAnalyser.Name = "tpQueryAnalyser"
        Me.tpQueryAnalyser.Padding = New System.Windows.Forms.Padding(4)
        Me.tpQueryAnalyser.Size = New System.Drawing.Size(1132, 564)
        Me.tpQueryAnalyser.TabIndex = 1
        Me.tpQueryAnalyser.Text = "Query Analyser"
        Me.tpQueryAnalyser.UseVisualStyleBackColor = True
        '
        'btnIntegritycheck
        '
        Me.btnIntegritycheck.Location = New System.Drawing.Point(640, 122)
        Me.btnIntegritycheck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnIntegritycheck.Name = "btnIntegritycheck"
        Me.btnIntegritycheck.Size = New System.Drawing.Size(105, 41)
        Me.btnIntegritycheck.TabIndex = 28
        Me.btnIntegritycheck.Text = "Integrity"
        Me.btnIntegritycheck.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel1
        Me.btnExcel.Location = New System.Drawing.Point(759, 121)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(105, 41)
        Me.btnExcel.TabIndex = 27
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btncheckdb
        '
        Me.btncheckdb.Location = New System.Drawing.Point(401, 126)
        Me.btncheckdb.Margin = New System.Windows.Forms.Padding(4)
        Me.btncheckdb.Name = "btncheckdb"
        Me.btncheckdb.Size = New System.Drawing.Size(224, 33)
        Me.btncheckdb.TabIndex = 26
        Me.btncheckdb.Text = "Check Database(DBCC)"
        Me.btncheckdb.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Table Rows / Data in each table", "Tables and Modification Dates"})
        Me.ComboBox1.Location = New System.Drawing.Point(8, 133)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(384, 24)
        Me.ComboBox1.TabIndex = 25
        '
        'DvgData
        '
        Me.DvgData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DvgData.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DvgData.Location = New System.Drawing.Point(4, 174)
        Me.DvgData.Margin = New System.Windows.Forms.Padding(4)
        Me.DvgData.Name = "DvgData"
        Me.DvgData.ReadOnly = True
        Me.DvgData.RowHeadersWidth = 51
        Me.DvgData.Size = New System.Drawing.Size(1124, 386)
        Me.DvgData.TabIndex = 24
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(996, 121)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(105, 41)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(877, 121)
        Me.btnExecute.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(105, 41)
        Me.btnExecute.TabIndex = 1
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'txtQuery
        '
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.mVarchar
        Me.txtQuery.DecimalPlaces = 0
        Me.txtQuery.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtQuery.FocusBackColor = System.Drawing.Color.White
        Me.txtQuery.FocusForeColor = System.Drawing.Color.Black
        Me.txtQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtQuery.ForeColor = System.Drawing.Color.Silver
        Me.txtQuery.InlineText = Nothing
        Me.txtQuery.IsNegativeAllowed = False
        Me.txtQuery.Location = New System.Drawing.Point(4, 4)
        Me.txtQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery.MaxLines = 0.0R
        Me.txtQuery.MaxValue = 0.0R
        Me.txtQuery.MinValue = 0.0R
        Me.txtQuery.Multiline = True
        Me.txtQuery.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ShowSearchButton = False
        Me.txtQuery.Size = New System.Drawing.Size(1124, 94)
        Me.txtQuery.SuppressNavigation = False
        Me.txtQuery.TabIndex = 0
        Me.txtQuery.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'tpAdvancedChecking
        '
        Me.tpAdvancedChecking.Controls.Add(Me.Button21)
        Me.tpAdvancedChecking.Controls.Add(Me.ProgressBar1)
        Me.tpAdvancedChecking.Controls.Add(Me.Button20)
        Me.tpAdvancedChecking.Controls.Add(Me.Button19)
        Me.tpAdvancedChecking.Controls.Add(Me.PB1)
        Me.tpAdvancedChecking.Controls.Add(Me.LabelDCS3)
        Me.tpAdvancedChecking.Controls.Add(Me.txtCompanyCode)
        Me.tpAdvancedChecking.Controls.Add(Me.Button18)
        Me.tpAdvancedChecking.Controls.Add(Me.txtprefix)
        Me.tpAdvancedChecking.Controls.Add(Me.Button16)
        Me.tpAdvancedChecking.Controls.Add(Me.LabelDCS2)
        Me.tpAdvancedChecking.Controls.Add(Me.txtIndex)
        Me.tpAdvancedChecking.Controls.Add(Me.btnresaveitem)
        Me.tpAdvancedChecking.Controls.Add(Me.btnFullSave)
        Me.tpAdvancedChecking.Controls.Add(Me.btnSyncAllStock)
        Me.tpAdvancedChecking.Controls.Add(Me.cmdGrossAmt)
        Me.tpAdvancedChecking.Controls.Add(Me.GroupBox1)
        Me.tpAdvancedChecking.Controls.Add(Me.chkResaveCustomerOfferOnly)
        Me.tpAdvancedChecking.Controls.Add(Me.dtpTo)
        Me.tpAdvancedChecking.Controls.Add(Me.dtpFrom)
        Me.tpAdvancedChecking.Controls.Add(Me.Button7)
        Me.tpAdvancedChecking.Controls.Add(Me.Button4)
        Me.tpAdvancedChecking.Controls.Add(Me.btnbaseBatchUnique)
        Me.tpAdvancedChecking.Controls.Add(Me.btnTouchBatchPatch)
        Me.tpAdvancedChecking.Controls.Add(Me.Button6)
        Me.tpAdvancedChecking.Controls.Add(Me.btnTra)
        Me.tpAdvancedChecking.Controls.Add(Me.Button3)
        Me.tpAdvancedChecking.Controls.Add(Me.BtnClearIntegrity)
        Me.tpAdvancedChecking.Controls.Add(Me.chkEnableTriger)
        Me.tpAdvancedChecking.Controls.Add(Me.btnEnableDisableTrigger)
        Me.tpAdvancedChecking.Controls.Add(Me.btncorrectstockidissue)
        Me.tpAdvancedChecking.Controls.Add(Me.btnFlexpirnt)
        Me.tpAdvancedChecking.Controls.Add(Me.btnUnlock)
        Me.tpAdvancedChecking.Controls.Add(Me.Button5)
        Me.tpAdvancedChecking.Controls.Add(Me.btnBatchCodeReset)
        Me.tpAdvancedChecking.Controls.Add(Me.ResaveAccounts)
        Me.tpAdvancedChecking.Controls.Add(Me.LabelDCS1)
        Me.tpAdvancedChecking.Controls.Add(Me.cboVchtype)
        Me.tpAdvancedChecking.Controls.Add(Me.BtnStockPatch)
        Me.tpAdvancedChecking.Controls.Add(Me.Button2)
        Me.tpAdvancedChecking.Location = New System.Drawing.Point(4, 25)
        Me.tpAdvancedChecking.Margin = New System.Windows.Forms.Padding(4)
        Me.tpAdvancedChecking.Name = "tpAdvancedChecking"
        Me.tpAdvancedChecking.Size = New System.Drawing.Size(1132, 564)
        Me.tpAdvancedChecking.TabIndex = 2
        Me.tpAdvancedChecking.Text = "Advanced Checking"
        Me.tpAdvancedChecking.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(658, 496)
        Me.Button21.Margin = New System.Windows.Forms.Padding(4)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(265, 55)
        Me.Button21.TabIndex = 51
        Me.Button21.Text = "Crate Uptation"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(398, 343)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(139, 22)
        Me.ProgressBar1.TabIndex = 50
        Me.ProgressBar1.Visible = False
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(398, 343)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(139, 47)
        Me.Button20.TabIndex = 49
        Me.Button20.Text = "Update Srate1 from Old company"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(31, 316)
        Me.Button19.Margin = New System.Windows.Forms.Padding(4)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(333, 38)
        Me.Button19.TabIndex = 48
        Me.Button19.Text = "Customer Resave "
        Me.Button19.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(957, 365)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(153, 22)
        Me.PB1.TabIndex = 47
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Location = New System.Drawing.Point(556, 371)
        Me.LabelDCS3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(96, 17)
        Me.LabelDCS3.TabIndex = 46
        Me.LabelDCS3.Text = "Prv Company:"
        '
        'txtCompanyCode
        '
        Me.txtCompanyCode.Location = New System.Drawing.Point(659, 343)
        Me.txtCompanyCode.Name = "txtCompanyCode"
        Me.txtCompanyCode.Size = New System.Drawing.Size(273, 22)
        Me.txtCompanyCode.TabIndex = 45
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(949, 362)
        Me.Button18.Margin = New System.Windows.Forms.Padding(4)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(170, 67)
        Me.Button18.TabIndex = 44
        Me.Button18.Text = "Get Prv Year QTN"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'txtprefix
        '
        Me.txtprefix.Location = New System.Drawing.Point(465, 124)
        Me.txtprefix.Name = "txtprefix"
        Me.txtprefix.Size = New System.Drawing.Size(84, 22)
        Me.txtprefix.TabIndex = 43
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(586, 157)
        Me.Button16.Margin = New System.Windows.Forms.Padding(4)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(108, 41)
        Me.Button16.TabIndex = 42
        Me.Button16.Text = "Start ReIndex"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Location = New System.Drawing.Point(386, 124)
        Me.LabelDCS2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(79, 17)
        Me.LabelDCS2.TabIndex = 41
        Me.LabelDCS2.Text = "Index Start:"
        '
        'txtIndex
        '
        Me.txtIndex.Location = New System.Drawing.Point(555, 124)
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.Size = New System.Drawing.Size(124, 22)
        Me.txtIndex.TabIndex = 40
        '
        'btnresaveitem
        '
        Me.btnresaveitem.Location = New System.Drawing.Point(1019, 86)
        Me.btnresaveitem.Margin = New System.Windows.Forms.Padding(4)
        Me.btnresaveitem.Name = "btnresaveitem"
        Me.btnresaveitem.Size = New System.Drawing.Size(100, 37)
        Me.btnresaveitem.TabIndex = 39
        Me.btnresaveitem.Text = "resave item"
        Me.btnresaveitem.UseVisualStyleBackColor = True
        '
        'btnFullSave
        '
        Me.btnFullSave.Location = New System.Drawing.Point(864, 84)
        Me.btnFullSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFullSave.Name = "btnFullSave"
        Me.btnFullSave.Size = New System.Drawing.Size(119, 41)
        Me.btnFullSave.TabIndex = 38
        Me.btnFullSave.Text = "Full Save"
        Me.btnFullSave.UseVisualStyleBackColor = True
        '
        'btnSyncAllStock
        '
        Me.btnSyncAllStock.Location = New System.Drawing.Point(973, 146)
        Me.btnSyncAllStock.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSyncAllStock.Name = "btnSyncAllStock"
        Me.btnSyncAllStock.Size = New System.Drawing.Size(128, 52)
        Me.btnSyncAllStock.TabIndex = 36
        Me.btnSyncAllStock.Text = "Sync All Stock"
        Me.btnSyncAllStock.UseVisualStyleBackColor = True
        '
        'cmdGrossAmt
        '
        Me.cmdGrossAmt.Location = New System.Drawing.Point(31, 254)
        Me.cmdGrossAmt.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGrossAmt.Name = "cmdGrossAmt"
        Me.cmdGrossAmt.Size = New System.Drawing.Size(333, 38)
        Me.cmdGrossAmt.TabIndex = 35
        Me.cmdGrossAmt.Text = "Update Gross Amount in sales"
        Me.cmdGrossAmt.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkStocktransfer)
        Me.GroupBox1.Controls.Add(Me.chkSales)
        Me.GroupBox1.Controls.Add(Me.chkPurchase)
        Me.GroupBox1.Controls.Add(Me.chkOpening)
        Me.GroupBox1.Controls.Add(Me.chkBaseCrateTaxInclusive)
        Me.GroupBox1.Controls.Add(Me.chkCRateTaxInclusive)
        Me.GroupBox1.Controls.Add(Me.chkBaseCrate)
        Me.GroupBox1.Controls.Add(Me.chkCrate)
        Me.GroupBox1.Controls.Add(Me.btnCostUpdation)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(399, 210)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(702, 126)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cost Updation"
        '
        'chkStocktransfer
        '
        Me.chkStocktransfer.AutoSize = True
        Me.chkStocktransfer.Location = New System.Drawing.Point(435, 89)
        Me.chkStocktransfer.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStocktransfer.Name = "chkStocktransfer"
        Me.chkStocktransfer.Size = New System.Drawing.Size(132, 21)
        Me.chkStocktransfer.TabIndex = 37
        Me.chkStocktransfer.Text = "StockTransfer"
        Me.chkStocktransfer.UseVisualStyleBackColor = True
        '
        'chkSales
        '
        Me.chkSales.AutoSize = True
        Me.chkSales.Location = New System.Drawing.Point(325, 89)
        Me.chkSales.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSales.Name = "chkSales"
        Me.chkSales.Size = New System.Drawing.Size(62, 21)
        Me.chkSales.TabIndex = 35
        Me.chkSales.Text = "Sale"
        Me.chkSales.UseVisualStyleBackColor = True
        '
        'chkPurchase
        '
        Me.chkPurchase.AutoSize = True
        Me.chkPurchase.Location = New System.Drawing.Point(160, 89)
        Me.chkPurchase.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPurchase.Name = "chkPurchase"
        Me.chkPurchase.Size = New System.Drawing.Size(98, 21)
        Me.chkPurchase.TabIndex = 35
        Me.chkPurchase.Text = "Purchase"
        Me.chkPurchase.UseVisualStyleBackColor = True
        '
        'chkOpening
        '
        Me.chkOpening.AutoSize = True
        Me.chkOpening.Location = New System.Drawing.Point(15, 89)
        Me.chkOpening.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOpening.Name = "chkOpening"
        Me.chkOpening.Size = New System.Drawing.Size(91, 21)
        Me.chkOpening.TabIndex = 35
        Me.chkOpening.Text = "Opening"
        Me.chkOpening.UseVisualStyleBackColor = True
        '
        'chkBaseCrateTaxInclusive
        '
        Me.chkBaseCrateTaxInclusive.AutoSize = True
        Me.chkBaseCrateTaxInclusive.Location = New System.Drawing.Point(156, 60)
        Me.chkBaseCrateTaxInclusive.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBaseCrateTaxInclusive.Name = "chkBaseCrateTaxInclusive"
        Me.chkBaseCrateTaxInclusive.Size = New System.Drawing.Size(194, 21)
        Me.chkBaseCrateTaxInclusive.TabIndex = 35
        Me.chkBaseCrateTaxInclusive.Text = "BaseCrateTaxInclusive"
        Me.chkBaseCrateTaxInclusive.UseVisualStyleBackColor = True
        '
        'chkCRateTaxInclusive
        '
        Me.chkCRateTaxInclusive.AutoSize = True
        Me.chkCRateTaxInclusive.Location = New System.Drawing.Point(156, 23)
        Me.chkCRateTaxInclusive.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCRateTaxInclusive.Name = "chkCRateTaxInclusive"
        Me.chkCRateTaxInclusive.Size = New System.Drawing.Size(163, 21)
        Me.chkCRateTaxInclusive.TabIndex = 35
        Me.chkCRateTaxInclusive.Text = "CRateTaxInclusive"
        Me.chkCRateTaxInclusive.UseVisualStyleBackColor = True
        '
        'chkBaseCrate
        '
        Me.chkBaseCrate.AutoSize = True
        Me.chkBaseCrate.Location = New System.Drawing.Point(15, 60)
        Me.chkBaseCrate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBaseCrate.Name = "chkBaseCrate"
        Me.chkBaseCrate.Size = New System.Drawing.Size(105, 21)
        Me.chkBaseCrate.TabIndex = 35
        Me.chkBaseCrate.Text = "BaseCrate"
        Me.chkBaseCrate.UseVisualStyleBackColor = True
        '
        'chkCrate
        '
        Me.chkCrate.AutoSize = True
        Me.chkCrate.Location = New System.Drawing.Point(15, 23)
        Me.chkCrate.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCrate.Name = "chkCrate"
        Me.chkCrate.Size = New System.Drawing.Size(74, 21)
        Me.chkCrate.TabIndex = 35
        Me.chkCrate.Text = "CRate"
        Me.chkCrate.UseVisualStyleBackColor = True
        '
        'btnCostUpdation
        '
        Me.btnCostUpdation.Location = New System.Drawing.Point(533, 23)
        Me.btnCostUpdation.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCostUpdation.Name = "btnCostUpdation"
        Me.btnCostUpdation.Size = New System.Drawing.Size(124, 39)
        Me.btnCostUpdation.TabIndex = 34
        Me.btnCostUpdation.Text = "Cost Updation"
        Me.btnCostUpdation.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(15, 85)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(679, 28)
        Me.Label1.TabIndex = 36
        '
        'chkResaveCustomerOfferOnly
        '
        Me.chkResaveCustomerOfferOnly.AutoSize = True
        Me.chkResaveCustomerOfferOnly.Location = New System.Drawing.Point(724, 37)
        Me.chkResaveCustomerOfferOnly.Margin = New System.Windows.Forms.Padding(4)
        Me.chkResaveCustomerOfferOnly.Name = "chkResaveCustomerOfferOnly"
        Me.chkResaveCustomerOfferOnly.Size = New System.Drawing.Size(242, 21)
        Me.chkResaveCustomerOfferOnly.TabIndex = 32
        Me.chkResaveCustomerOfferOnly.Text = "Resave sales with customers only"
        Me.chkResaveCustomerOfferOnly.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(555, 33)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(139, 22)
        Me.dtpTo.TabIndex = 31
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(399, 33)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(139, 22)
        Me.dtpFrom.TabIndex = 30
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(695, 159)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(249, 41)
        Me.Button7.TabIndex = 29
        Me.Button7.Text = "resave integrity failed sales"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(31, 507)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(333, 33)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Agent ledger updation"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnbaseBatchUnique
        '
        Me.btnbaseBatchUnique.Location = New System.Drawing.Point(658, 372)
        Me.btnbaseBatchUnique.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbaseBatchUnique.Name = "btnbaseBatchUnique"
        Me.btnbaseBatchUnique.Size = New System.Drawing.Size(273, 62)
        Me.btnbaseBatchUnique.TabIndex = 27
        Me.btnbaseBatchUnique.Text = "Norladex Gold Stock migation issue patch"
        Me.btnbaseBatchUnique.UseVisualStyleBackColor = True
        '
        'btnTouchBatchPatch
        '
        Me.btnTouchBatchPatch.Location = New System.Drawing.Point(951, 430)
        Me.btnTouchBatchPatch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTouchBatchPatch.Name = "btnTouchBatchPatch"
        Me.btnTouchBatchPatch.Size = New System.Drawing.Size(171, 49)
        Me.btnTouchBatchPatch.TabIndex = 26
        Me.btnTouchBatchPatch.Text = "TouchSales Batcn Unique issue Patch"
        Me.btnTouchBatchPatch.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(1010, 27)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 28)
        Me.Button6.TabIndex = 25
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnTra
        '
        Me.btnTra.Location = New System.Drawing.Point(403, 159)
        Me.btnTra.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTra.Name = "btnTra"
        Me.btnTra.Size = New System.Drawing.Size(175, 38)
        Me.btnTra.TabIndex = 24
        Me.btnTra.Text = "Upload Transation"
        Me.btnTra.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(31, 84)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(333, 48)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Delete Image Data"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClearIntegrity
        '
        Me.BtnClearIntegrity.Location = New System.Drawing.Point(659, 438)
        Me.BtnClearIntegrity.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnClearIntegrity.Name = "BtnClearIntegrity"
        Me.BtnClearIntegrity.Size = New System.Drawing.Size(265, 55)
        Me.BtnClearIntegrity.TabIndex = 22
        Me.BtnClearIntegrity.Text = "Clear All Integrity Checking"
        Me.BtnClearIntegrity.UseVisualStyleBackColor = True
        Me.BtnClearIntegrity.Visible = False
        '
        'chkEnableTriger
        '
        Me.chkEnableTriger.AutoSize = True
        Me.chkEnableTriger.Checked = True
        Me.chkEnableTriger.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableTriger.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableTriger.Location = New System.Drawing.Point(443, 398)
        Me.chkEnableTriger.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEnableTriger.Name = "chkEnableTriger"
        Me.chkEnableTriger.Size = New System.Drawing.Size(134, 22)
        Me.chkEnableTriger.TabIndex = 21
        Me.chkEnableTriger.Text = "Enable Triggers"
        Me.chkEnableTriger.UseVisualStyleBackColor = True
        '
        'btnEnableDisableTrigger
        '
        Me.btnEnableDisableTrigger.Location = New System.Drawing.Point(389, 398)
        Me.btnEnableDisableTrigger.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnableDisableTrigger.Name = "btnEnableDisableTrigger"
        Me.btnEnableDisableTrigger.Size = New System.Drawing.Size(261, 61)
        Me.btnEnableDisableTrigger.TabIndex = 20
        Me.btnEnableDisableTrigger.Text = "Stock Weighted Average trigger"
        Me.btnEnableDisableTrigger.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEnableDisableTrigger.UseVisualStyleBackColor = True
        '
        'btncorrectstockidissue
        '
        Me.btncorrectstockidissue.Location = New System.Drawing.Point(387, 485)
        Me.btncorrectstockidissue.Margin = New System.Windows.Forms.Padding(4)
        Me.btncorrectstockidissue.Name = "btncorrectstockidissue"
        Me.btncorrectstockidissue.Size = New System.Drawing.Size(265, 55)
        Me.btncorrectstockidissue.TabIndex = 19
        Me.btncorrectstockidissue.Text = "Old Purchase entry issue"
        Me.btncorrectstockidissue.UseVisualStyleBackColor = True
        '
        'btnFlexpirnt
        '
        Me.btnFlexpirnt.Location = New System.Drawing.Point(31, 430)
        Me.btnFlexpirnt.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFlexpirnt.Name = "btnFlexpirnt"
        Me.btnFlexpirnt.Size = New System.Drawing.Size(333, 63)
        Me.btnFlexpirnt.TabIndex = 18
        Me.btnFlexpirnt.Text = "FlexPrint Adding in Vouchers"
        Me.btnFlexpirnt.UseVisualStyleBackColor = True
        '
        'btnUnlock
        '
        Me.btnUnlock.Location = New System.Drawing.Point(949, 485)
        Me.btnUnlock.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(173, 55)
        Me.btnUnlock.TabIndex = 17
        Me.btnUnlock.Text = "UnLock"
        Me.btnUnlock.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(31, 366)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(333, 63)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Reset Vchtype Mastersettings Vouchers"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnBatchCodeReset
        '
        Me.btnBatchCodeReset.Location = New System.Drawing.Point(31, 193)
        Me.btnBatchCodeReset.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBatchCodeReset.Name = "btnBatchCodeReset"
        Me.btnBatchCodeReset.Size = New System.Drawing.Size(333, 43)
        Me.btnBatchCodeReset.TabIndex = 15
        Me.btnBatchCodeReset.Text = "Batch Code reset"
        Me.btnBatchCodeReset.UseVisualStyleBackColor = True
        '
        'ResaveAccounts
        '
        Me.ResaveAccounts.Location = New System.Drawing.Point(695, 84)
        Me.ResaveAccounts.Margin = New System.Windows.Forms.Padding(4)
        Me.ResaveAccounts.Name = "ResaveAccounts"
        Me.ResaveAccounts.Size = New System.Drawing.Size(161, 41)
        Me.ResaveAccounts.TabIndex = 14
        Me.ResaveAccounts.Text = "Resave Accounts"
        Me.ResaveAccounts.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(392, 64)
        Me.LabelDCS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(101, 17)
        Me.LabelDCS1.TabIndex = 13
        Me.LabelDCS1.Text = "Voucher Type:"
        '
        'cboVchtype
        '
        Me.cboVchtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVchtype.FocusBackColor = System.Drawing.Color.White
        Me.cboVchtype.FocusForeColor = System.Drawing.Color.Black
        Me.cboVchtype.FormattingEnabled = True
        Me.cboVchtype.Location = New System.Drawing.Point(396, 84)
        Me.cboVchtype.Margin = New System.Windows.Forms.Padding(4)
        Me.cboVchtype.Name = "cboVchtype"
        Me.cboVchtype.Size = New System.Drawing.Size(283, 24)
        Me.cboVchtype.StrictItemSelect = False
        Me.cboVchtype.SuppressNavigation = False
        Me.cboVchtype.TabIndex = 12
        '
        'BtnStockPatch
        '
        Me.BtnStockPatch.Location = New System.Drawing.Point(31, 140)
        Me.BtnStockPatch.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnStockPatch.Name = "BtnStockPatch"
        Me.BtnStockPatch.Size = New System.Drawing.Size(333, 36)
        Me.BtnStockPatch.TabIndex = 11
        Me.BtnStockPatch.Text = "Stock Updation Patch"
        Me.BtnStockPatch.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(31, 17)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(333, 63)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Clear Print Settings"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1132, 564)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Self Diagnostics"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RichTextBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1132, 564)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "Updations"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(4, 4)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(1124, 556)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'tpUserCreation
        '
        Me.tpUserCreation.Controls.Add(Me.lblItemName)
        Me.tpUserCreation.Controls.Add(Me.txtUserNameDB)
        Me.tpUserCreation.Controls.Add(Me.lblItemCode)
        Me.tpUserCreation.Controls.Add(Me.txtPasswordDB)
        Me.tpUserCreation.Controls.Add(Me.btnReadOnly)
        Me.tpUserCreation.Location = New System.Drawing.Point(4, 25)
        Me.tpUserCreation.Margin = New System.Windows.Forms.Padding(4)
        Me.tpUserCreation.Name = "tpUserCreation"
        Me.tpUserCreation.Padding = New System.Windows.Forms.Padding(4)
        Me.tpUserCreation.Size = New System.Drawing.Size(1132, 564)
        Me.tpUserCreation.TabIndex = 5
        Me.tpUserCreation.Text = "Readonly User"
        Me.tpUserCreation.UseVisualStyleBackColor = True
        '
        'lblItemName
        '
        Me.lblItemName.AutoSize = True
        Me.lblItemName.DisableRightButtonSwap = False
        Me.lblItemName.Location = New System.Drawing.Point(263, 86)
        Me.lblItemName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.SecondaryText = Nothing
        Me.lblItemName.Size = New System.Drawing.Size(79, 17)
        Me.lblItemName.TabIndex = 41
        Me.lblItemName.Text = "User Name"
        Me.lblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserNameDB
        '
        Me.txtUserNameDB.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.mVarchar
        Me.txtUserNameDB.DecimalPlaces = 0
        Me.txtUserNameDB.FocusBackColor = System.Drawing.Color.White
        Me.txtUserNameDB.FocusForeColor = System.Drawing.Color.Black
        Me.txtUserNameDB.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtUserNameDB.ForeColor = System.Drawing.Color.Silver
        Me.txtUserNameDB.InlineText = "Enter Item Name"
        Me.txtUserNameDB.IsNegativeAllowed = False
        Me.txtUserNameDB.Location = New System.Drawing.Point(373, 79)
        Me.txtUserNameDB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtUserNameDB.MaxLength = 70
        Me.txtUserNameDB.MaxLines = 0.0R
        Me.txtUserNameDB.MaxValue = 0.0R
        Me.txtUserNameDB.MinValue = 0.0R
        Me.txtUserNameDB.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUserNameDB.Name = "txtUserNameDB"
        Me.txtUserNameDB.ShowSearchButton = False
        Me.txtUserNameDB.Size = New System.Drawing.Size(359, 30)
        Me.txtUserNameDB.SuppressNavigation = False
        Me.txtUserNameDB.TabIndex = 40
        Me.txtUserNameDB.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'lblItemCode
        '
        Me.lblItemCode.AutoSize = True
        Me.lblItemCode.DisableRightButtonSwap = False
        Me.lblItemCode.Location = New System.Drawing.Point(267, 127)
        Me.lblItemCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.SecondaryText = Nothing
        Me.lblItemCode.Size = New System.Drawing.Size(69, 17)
        Me.lblItemCode.TabIndex = 39
        Me.lblItemCode.Text = "Password"
        Me.lblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPasswordDB
        '
        Me.txtPasswordDB.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.mVarchar
        Me.txtPasswordDB.DecimalPlaces = 0
        Me.txtPasswordDB.FocusBackColor = System.Drawing.Color.White
        Me.txtPasswordDB.FocusForeColor = System.Drawing.Color.Black
        Me.txtPasswordDB.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPasswordDB.ForeColor = System.Drawing.Color.Silver
        Me.txtPasswordDB.InlineText = "Enter Item Code"
        Me.txtPasswordDB.IsNegativeAllowed = False
        Me.txtPasswordDB.Location = New System.Drawing.Point(373, 119)
        Me.txtPasswordDB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPasswordDB.MaxLength = 70
        Me.txtPasswordDB.MaxLines = 0.0R
        Me.txtPasswordDB.MaxValue = 0.0R
        Me.txtPasswordDB.MinValue = 0.0R
        Me.txtPasswordDB.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPasswordDB.Name = "txtPasswordDB"
        Me.txtPasswordDB.ShowSearchButton = False
        Me.txtPasswordDB.Size = New System.Drawing.Size(359, 30)
        Me.txtPasswordDB.SuppressNavigation = False
        Me.txtPasswordDB.TabIndex = 42
        Me.txtPasswordDB.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'btnReadOnly
        '
        Me.btnReadOnly.Location = New System.Drawing.Point(500, 255)
        Me.btnReadOnly.Margin = New System.Windows.Forms.Padding(4)
        Me.btnReadOnly.Name = "btnReadOnly"
        Me.btnReadOnly.Size = New System.Drawing.Size(128, 52)
        Me.btnReadOnly.TabIndex = 38
        Me.btnReadOnly.Text = "Readonly User"
        Me.btnReadOnly.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmCommandWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1140, 593)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCommandWindow"
        Me.Text = "CommandWindow"
        Me.TabControl1.ResumeLayout(False)
        Me.tpMaintanance.ResumeLayout(False)
        Me.tpMaintanance.PerformLayout()
        Me.tpQueryAnalyser.ResumeLayout(False)
        Me.tpQueryAnalyser.PerformLayout()
        CType(Me.DvgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAdvancedChecking.ResumeLayout(False)
        Me.tpAdvancedChecking.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.tpUserCreation.ResumeLayout(False)
        Me.tpUserCreation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
