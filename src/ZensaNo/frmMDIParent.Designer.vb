Imports InventoryBiz
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDIParent
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIParent))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSSLUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslCompany = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLPrg = New System.Windows.Forms.ToolStripProgressBar()
        Me.TSSLURL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLServerName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLInstaType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TeamViewer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.ttmiSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCreateCompany = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDeleteCompany = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmApplicationSettingsToolStripMenuItems = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEcommerce = New System.Windows.Forms.ToolStripMenuItem()
        Me.tspICICIConnectedBanking = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterConnectedBankingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmEndOfyear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRegisterApplication = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTestingMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMasters = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMDepartment = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMcategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUnit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMHSNCODE = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMProductGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItemMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTaxClass = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTaxMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMManufacturer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEMPcategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSupplier = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMAccountGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCostCentre = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmVoucherType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAgent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLedger = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmState = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCurrency = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMMessaging = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLUser, Me.tsslCompany, Me.TSSLPrg, Me.TSSLURL, Me.TSSLServerName, Me.TSSLInstaType, Me.TeamViewer})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 713)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1215, 25)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSSLUser
        '
        Me.TSSLUser.BackColor = System.Drawing.Color.Transparent
        Me.TSSLUser.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.TSSLUser.Image = My.Resources.Resources.user
        Me.TSSLUser.Name = "TSSLUser"
        Me.TSSLUser.Size = New System.Drawing.Size(58, 20)
        Me.TSSLUser.Text = "User"
        '
        'tsslCompany
        '
        Me.tsslCompany.BackColor = System.Drawing.Color.Transparent
        Me.tsslCompany.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tsslCompany.Image = My.Resources.Resources.features
        Me.tsslCompany.Name = "tsslCompany"
        Me.tsslCompany.Size = New System.Drawing.Size(92, 20)
        Me.tsslCompany.Text = "Company"
        '
        'TSSLPrg
        '
        Me.TSSLPrg.Name = "TSSLPrg"
        Me.TSSLPrg.Size = New System.Drawing.Size(267, 20)
        Me.TSSLPrg.Visible = False
        '
        'TSSLURL
        '
        Me.TSSLURL.AutoSize = False
        Me.TSSLURL.BackColor = System.Drawing.Color.Transparent
        Me.TSSLURL.Name = "TSSLURL"
        Me.TSSLURL.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
        Me.TSSLURL.Size = New System.Drawing.Size(317, 20)
        Me.TSSLURL.Text = "www.vendor.example"
        '
        'TSSLServerName
        '
        Me.TSSLServerName.BackColor = System.Drawing.Color.Transparent
        Me.TSSLServerName.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.TSSLServerName.Image = My.Resources.Resources.sql_backup
        Me.TSSLServerName.Name = "TSSLServerName"
        Me.TSSLServerName.Size = New System.Drawing.Size(141, 20)
        Me.TSSLServerName.Text = "Server IP address"
        '
        'TSSLInstaType
        '
        Me.TSSLInstaType.BackColor = System.Drawing.Color.Transparent
        Me.TSSLInstaType.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.TSSLInstaType.Name = "TSSLInstaType"
        Me.TSSLInstaType.Size = New System.Drawing.Size(117, 20)
        Me.TSSLInstaType.Text = "Installation Type"
        '
        'TeamViewer
        '
        Me.TeamViewer.BackColor = System.Drawing.Color.DodgerBlue
        Me.TeamViewer.Name = "TeamViewer"
        Me.TeamViewer.Size = New System.Drawing.Size(0, 20)
        '
        'mnuMain
        '
        Me.mnuMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ttmiSettings, Me.tsmiMasters})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.mnuMain.Size = New System.Drawing.Size(1215, 28)
        Me.mnuMain.TabIndex = 19
        Me.mnuMain.Text = "MenuStrip2"
        '
        'ttmiSettings
        '
        Me.ttmiSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCreateCompany, Me.tsmDeleteCompany, Me.tsmApplicationSettingsToolStripMenuItems, Me.ToolStripMenuItem1, Me.tsmEcommerce, Me.tspICICIConnectedBanking, Me.ToolStripSeparator6, Me.tsmEndOfyear, Me.tsmRegisterApplication, Me.tsmTestingMenuToolStripMenuItem, Me.CalculatorToolStripMenuItem})
        Me.ttmiSettings.Image = My.Resources.Resources.setting
        Me.ttmiSettings.Name = "ttmiSettings"
        Me.ttmiSettings.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ttmiSettings.Size = New System.Drawing.Size(94, 24)
        Me.ttmiSettings.Text = "Settings"
        '
        'tsmCreateCompany
        '
        Me.tsmCreateCompany.Name = "tsmCreateCompany"
        Me.tsmCreateCompany.Size = New System.Drawing.Size(270, 26)
        Me.tsmCreateCompany.Text = "Create Company..."
        '
        'tsmDeleteCompany
        '
        Me.tsmDeleteCompany.Name = "tsmDeleteCompany"
        Me.tsmDeleteCompany.Size = New System.Drawing.Size(270, 26)
        Me.tsmDeleteCompany.Text = "Delete Company"
        '
        'tsmApplicationSettingsToolStripMenuItems
        '
        Me.tsmApplicationSettingsToolStripMenuItems.Name = "tsmApplicationSettingsToolStripMenuItems"
        Me.tsmApplicationSettingsToolStripMenuItems.Size = New System.Drawing.Size(270, 26)
        Me.tsmApplicationSettingsToolStripMenuItems.Text = "Application Settings"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(270, 26)
        Me.ToolStripMenuItem1.Text = "e-store - valnorio erp"
        '
        'tsmEcommerce
        '
        Me.tsmEcommerce.Name = "tsmEcommerce"
        Me.tsmEcommerce.Size = New System.Drawing.Size(270, 26)
        Me.tsmEcommerce.Text = "Ecommerce Synchronisation"
        Me.tsmEcommerce.Visible = False
        '
        'tspICICIConnectedBanking
        '
        Me.tspICICIConnectedBanking.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegisterConnectedBankingToolStripMenuItem, Me.AccountStatementToolStripMenuItem})
        Me.tspICICIConnectedBanking.Name = "tspICICIConnectedBanking"
        Me.tspICICIConnectedBanking.Size = New System.Drawing.Size(270, 26)
        Me.tspICICIConnectedBanking.Text = "ICICI Connected Banking"
        '
        'RegisterConnectedBankingToolStripMenuItem
        '
        Me.RegisterConnectedBankingToolStripMenuItem.Name = "RegisterConnectedBankingToolStripMenuItem"
        Me.RegisterConnectedBankingToolStripMenuItem.Size = New System.Drawing.Size(281, 26)
        Me.RegisterConnectedBankingToolStripMenuItem.Text = "Configure Connected Banking"
        '
        'AccountStatementToolStripMenuItem
        '
        Me.AccountStatementToolStripMenuItem.Name = "AccountStatementToolStripMenuItem"
        Me.AccountStatementToolStripMenuItem.Size = New System.Drawing.Size(281, 26)
        Me.AccountStatementToolStripMenuItem.Text = "ICICI Account Statement"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(267, 6)
        '
        'tsmEndOfyear
        '
        Me.tsmEndOfyear.Name = "tsmEndOfyear"
        Me.tsmEndOfyear.Size = New System.Drawing.Size(270, 26)
        Me.tsmEndOfyear.Text = "End OF Year"
        '
        'tsmRegisterApplication
        '
        Me.tsmRegisterApplication.Name = "tsmRegisterApplication"
        Me.tsmRegisterApplication.Size = New System.Drawing.Size(270, 26)
        Me.tsmRegisterApplication.Text = "Register Software..."
        '
        'tsmTestingMenuToolStripMenuItem
        '
        Me.tsmTestingMenuToolStripMenuItem.Name = "tsmTestingMenuToolStripMenuItem"
        Me.tsmTestingMenuToolStripMenuItem.Size = New System.Drawing.Size(270, 26)
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(270, 26)
        Me.CalculatorToolStripMenuItem.Text = "Calculator"
        '
        'tsmiMasters
        '
        Me.tsmiMasters.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMDepartment, Me.TSMcategory, Me.tsmUnit, Me.TSMHSNCODE, Me.TSMProductGroup, Me.tsmItemMaster, Me.tsmTaxClass, Me.tsmTaxMode, Me.TSMManufacturer, Me.ToolStripSeparator1, Me.TSMEmployee, Me.tsmEMPcategory, Me.ToolStripSeparator3, Me.tsmCustomer, Me.tsmSupplier, Me.TSMAccountGroup, Me.tsmCostCentre, Me.tsmVoucherType, Me.tsmArea, Me.tsmAgent, Me.tsmLedger, Me.ToolStripSeparator2, Me.tsmState, Me.tsmCurrency, Me.TSMMessaging, Me.GroupItemToolStripMenuItem})
        Me.tsmiMasters.Image = My.Resources.Resources.master
        Me.tsmiMasters.Name = "tsmiMasters"
        Me.tsmiMasters.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmiMasters.Size = New System.Drawing.Size(92, 24)
        Me.tsmiMasters.Text = "Masters"
        '
        'TSMDepartment
        '
        Me.TSMDepartment.Checked = True
        Me.TSMDepartment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSMDepartment.Image = My.Resources.Resources.category
        Me.TSMDepartment.Name = "TSMDepartment"
        Me.TSMDepartment.Size = New System.Drawing.Size(214, 26)
        Me.TSMDepartment.Text = "Department ..."
        '
        'TSMcategory
        '
        Me.TSMcategory.Checked = True
        Me.TSMcategory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSMcategory.Image = My.Resources.Resources.category
        Me.TSMcategory.Name = "TSMcategory"
        Me.TSMcategory.Size = New System.Drawing.Size(214, 26)
        Me.TSMcategory.Text = "Category ..."
        '
        'tsmUnit
        '
        Me.tsmUnit.Image = My.Resources.Resources.unit
        Me.tsmUnit.Name = "tsmUnit"
        Me.tsmUnit.Size = New System.Drawing.Size(214, 26)
        Me.tsmUnit.Text = "Unit"
        '
        'TSMHSNCODE
        '
        Me.TSMHSNCODE.Image = My.Resources.Resources.HSN
        Me.TSMHSNCODE.Name = "TSMHSNCODE"
        Me.TSMHSNCODE.Size = New System.Drawing.Size(214, 26)
        Me.TSMHSNCODE.Text = "HSNCode..."
        '
        'TSMProductGroup
        '
        Me.TSMProductGroup.Image = My.Resources.Resources.product_group
        Me.TSMProductGroup.Name = "TSMProductGroup"
        Me.TSMProductGroup.Size = New System.Drawing.Size(214, 26)
        Me.TSMProductGroup.Text = "ProductGroup"
        '
        'tsmItemMaster
        '
        Me.tsmItemMaster.Image = My.Resources.Resources.item_master1
        Me.tsmItemMaster.Name = "tsmItemMaster"
        Me.tsmItemMaster.Size = New System.Drawing.Size(214, 26)
        Me.tsmItemMaster.Text = "Item Master"
        '
        'tsmTaxClass
        '
        Me.tsmTaxClass.Image = My.Resources.Resources.tax_class
        Me.tsmTaxClass.Name = "tsmTaxClass"
        Me.tsmTaxClass.Size = New System.Drawing.Size(214, 26)
        Me.tsmTaxClass.Text = "TaxClass"
        '
        'tsmTaxMode
        '
        Me.tsmTaxMode.Image = My.Resources.Resources.tax_class
        Me.tsmTaxMode.Name = "tsmTaxMode"
        Me.tsmTaxMode.Size = New System.Drawing.Size(214, 26)
        Me.tsmTaxMode.Text = "TaxMode"
        '
        'TSMManufacturer
        '
        Me.TSMManufacturer.Image = My.Resources.Resources.manufacture
        Me.TSMManufacturer.Name = "TSMManufacturer"
        Me.TSMManufacturer.Size = New System.Drawing.Size(214, 26)
        Me.TSMManufacturer.Text = "Manufacturer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'TSMEmployee
        '
        Me.TSMEmployee.Image = My.Resources.Resources.employee
        Me.TSMEmployee.Name = "TSMEmployee"
        Me.TSMEmployee.Size = New System.Drawing.Size(214, 26)
        Me.TSMEmployee.Text = "Employee"
        '
        'tsmEMPcategory
        '
        Me.tsmEMPcategory.Image = My.Resources.Resources.employee_catagory
        Me.tsmEMPcategory.Name = "tsmEMPcategory"
        Me.tsmEMPcategory.Size = New System.Drawing.Size(214, 26)
        Me.tsmEMPcategory.Text = "Employee Category"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(211, 6)
        '
        'tsmCustomer
        '
        Me.tsmCustomer.Image = My.Resources.Resources.customer
        Me.tsmCustomer.Name = "tsmCustomer"
        Me.tsmCustomer.Size = New System.Drawing.Size(214, 26)
        Me.tsmCustomer.Text = "Customer"
        '
        'tsmSupplier
        '
        Me.tsmSupplier.Image = My.Resources.Resources.supplier
        Me.tsmSupplier.Name = "tsmSupplier"
        Me.tsmSupplier.Size = New System.Drawing.Size(214, 26)
        Me.tsmSupplier.Text = "Supplier"
        '
        'TSMAccountGroup
        '
        Me.TSMAccountGroup.Image = My.Resources.Resources.account__group
        Me.TSMAccountGroup.Name = "TSMAccountGroup"
        Me.TSMAccountGroup.Size = New System.Drawing.Size(214, 26)
        Me.TSMAccountGroup.Text = "Account Group..."
        '
        'tsmCostCentre
        '
        Me.tsmCostCentre.Image = My.Resources.Resources.cost_center1
        Me.tsmCostCentre.Name = "tsmCostCentre"
        Me.tsmCostCentre.Size = New System.Drawing.Size(214, 26)
        Me.tsmCostCentre.Text = "Cost Centre..."
        '
        'tsmVoucherType
        '
        Me.tsmVoucherType.Image = My.Resources.Resources.vaucher_type
        Me.tsmVoucherType.Name = "tsmVoucherType"
        Me.tsmVoucherType.Size = New System.Drawing.Size(214, 26)
        Me.tsmVoucherType.Text = "Voucher type ..."
        '
        'tsmArea
        '
        Me.tsmArea.Image = My.Resources.Resources.area
        Me.tsmArea.Name = "tsmArea"
        Me.tsmArea.Size = New System.Drawing.Size(214, 26)
        Me.tsmArea.Text = "Area"
        '
        'tsmAgent
        '
        Me.tsmAgent.Image = My.Resources.Resources.agent1
        Me.tsmAgent.Name = "tsmAgent"
        Me.tsmAgent.Size = New System.Drawing.Size(214, 26)
        Me.tsmAgent.Text = "Agent"
        '
        'tsmLedger
        '
        Me.tsmLedger.Image = My.Resources.Resources.ledger
        Me.tsmLedger.Name = "tsmLedger"
        Me.tsmLedger.Size = New System.Drawing.Size(214, 26)
        Me.tsmLedger.Text = "Ledger"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(211, 6)
        '
        'tsmState
        '
        Me.tsmState.Image = My.Resources.Resources.area
        Me.tsmState.Name = "tsmState"
        Me.tsmState.Size = New System.Drawing.Size(214, 26)
        Me.tsmState.Text = "State"
        '
        'tsmCurrency
        '
        Me.tsmCurrency.Image = My.Resources.Resources.currency
        Me.tsmCurrency.Name = "tsmCurrency"
        Me.tsmCurrency.Size = New System.Drawing.Size(214, 26)
        Me.tsmCurrency.Text = "Currency"
        '
        'TSMMessaging
        '
        Me.TSMMessaging.Image = My.Resources.Resources.sms
        Me.TSMMessaging.Name = "TSMMessaging"
        Me.TSMMessaging.Size = New System.Drawing.Size(214, 26)
        Me.TSMMessaging.Text = "MessagingMaster"
        '
        'GroupItemToolStripMenuItem
        '
        Me.GroupItemToolStripMenuItem.Image = My.Resources.Resources.item_master
        Me.GroupItemToolStripMenuItem.Name = "GroupItemToolStripMenuItem"
        Me.GroupItemToolStripMenuItem.Size = New System.Drawing.Size(214, 26)
        Me.GroupItemToolStripMenuItem.Text = "GroupItem"
        '
        'frmMDIParent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1215, 738)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMDIParent"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "ZensaNo  "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSSLUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLPrg As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TSSLURL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLServerName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLInstaType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents ttmiSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCreateCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDeleteCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmApplicationSettingsToolStripMenuItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmRegisterApplication As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMasters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmItemMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMcategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMHSNCODE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMManufacturer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMProductGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAgent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMAccountGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCostCentre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmVoucherType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslCompany As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsmEndOfyear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLedger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCurrency As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMMessaging As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSupplier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEMPcategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTaxClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmState As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTaxMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TeamViewer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsmTestingMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tspICICIConnectedBanking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterConnectedBankingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEcommerce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
