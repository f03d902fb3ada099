' Builds the explorer's menu data for the signed-in user. It fills a set of shared string arrays
' for the main, settings, masters, transactions, analysis, accounts, reports, user admin, tools,
' windows, help, contact and online order menus, and hides the matching items on the MDI parent's
' menu strip. Most entries depend on CheckUserPermission for a window key, often combined with a
' SoftwareFEatures licence flag or a DCSApp company setting. Transaction entries come from the
' voucher type table loaded by inittblvchtype, with child voucher types listed under their parent.
' The address bar, the parent's menus and the explorer grid are built from these arrays only after
' they are filled.
Imports System.ComponentModel
Imports System.Threading
Imports InventoryBiz.TallyMatchOption
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports System.Text.RegularExpressions
Imports ToggleSwitch
Imports System.Drawing.Drawing2D
Imports MessagingToolkit.Barcode
Imports BarcodeFree
Imports Tulpep.NotificationWindow
Imports DCSCustomControls

Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs in two guarded phases. The first sizes the arrays and handles settings and masters. The
    ''' second handles transactions, analysis, accounts, reports, user admin and tools. If the first
    ''' phase throws, the error is reported and the second phase still runs, so later menus appear
    ''' even when earlier ones were only partly built.
    ''' </summary>
    Public Sub InitExplorer()
        ' The AppStarting cursor stays up through the first phase. It is reset to Default only at
        ' the end of the second phase, on both its success path and its failure path.
        Me.Cursor = Cursors.AppStarting
        ' EX is declared here and reused by the first Catch clause, rather than being declared in
        ' the clause itself.
        Dim EX As Exception
        Try

            ' ReDim without Preserve clears every array, so a repeated call starts from empty
            ' slots. Each slot is a fixed position for one entry. A slot left as Nothing means the
            ' permission was denied or the feature is off.
            ReDim gStrMainMenu(9)
            ReDim gStrSettings(5)
            ReDim gStrMastersMenu(30)
            ReDim gStrAccountsMenu(12)
            ReDim gStrReportMenu(21)
            ReDim gStrUserAdminMenu(9)
            ReDim gStrhelpmenu(4)
            ReDim gStrcontactusmenu(5)
            ReDim gStrToolsMenu(19)
            ReDim gStrWindowsMenu(11)
            ReDim gStrOnlineOrders(1)
            ' Exit takes the last of the ten main menu slots. It is set before any permission
            ' check can throw, so it is present even when the rest of the first phase fails.
            gStrMainMenu(9) = "Exit"

            ' Visibility is first seeded from the company flags. The permission checks below only
            ' ever hide items and never show them again, so an item hidden here stays hidden
            ' whatever the permission says.
            frmMDIParent.tsmAgent.Visible = DCSApp.blnAgent
            frmMDIParent.tsmCostCentre.Visible = DCSApp.BlnCostCentre
            frmMDIParent.tsmUnit.Visible = DCSApp.blnunit
            frmMDIParent.tsmArea.Visible = DCSApp.Blnarea
            frmMDIParent.TSMMessaging.Visible = DCSApp.BlnMessaging
            ' The licence flag overrides the company flag. With WhatsappEmailSMS off, messaging is
            ' hidden even when BlnMessaging is true.
            If SoftwareFEatures.WhatsappEmailSMS = False Then
                frmMDIParent.TSMMessaging.Visible = False
            End If

            If SoftwareFEatures.CurrencyExchange = False Then
                frmMDIParent.tsmCurrency.Visible = False
            End If

            ' Any tax mode above zero shows the HSN code, tax class and tax mode items, and zero
            ' hides all three. IIf returns Object, so its result is converted to Boolean when
            ' assigned to Visible.
            frmMDIParent.TSMHSNCODE.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST > 0, True, False)
            frmMDIParent.tsmTaxClass.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST > 0, True, False)
            frmMDIParent.tsmTaxMode.Visible = IIf(DCSApp.IntTaxmodeNONEVATGST > 0, True, False)
            ' Each check below follows the same pattern: on a granted permission the caption goes
            ' into its fixed slot, otherwise the matching ToolStrip item on the parent is hidden.
            ' The settings array uses slots 1 to 5 and leaves slot 0 empty.
            If CheckUserPermission(UserActivity.DisplayWindow, "CreateCompany", True, "") = True Then
                gStrSettings(1) = Trim("Create Company")
            Else
                frmMDIParent.tsmCreateCompany.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "DeleteCompany", True, "") = True Then
                gStrSettings(2) = Trim("Delete Company")
            Else
                frmMDIParent.tsmDeleteCompany.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Application Settings", True, "") = True Then
                gStrSettings(3) = Trim("Application Settings")
            Else
                frmMDIParent.tsmApplicationSettingsToolStripMenuItems.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "End Of Year", True, "") = True Then
                gStrSettings(4) = Trim("End Of Year")
            Else
                frmMDIParent.tsmEndOfyear.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Register Application", True, "") = True Then
                gStrSettings(5) = Trim("Register Application")
            Else
                frmMDIParent.tsmRegisterApplication.Visible = False
            End If

            ' Masters slots are not contiguous. Slots 0, 13, 15 and 19 and slots 27 to 30 are
            ' never assigned in this method, so the array can hold Nothing entries between filled
            ' ones.
            If CheckUserPermission(UserActivity.DisplayWindow, "ItemMaster", True, "") = True Then
                gStrMastersMenu(1) = Trim("ItemMaster")
            Else
                frmMDIParent.tsmItemMaster.Visible = False
            End If

            ' The group item needs both the RepackingGroupItem licence and the GroupItem
            ' permission. Without the licence it is hidden and no permission check runs.
            If SoftwareFEatures.RepackingGroupItem = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "GroupItem", True, "") = True And SoftwareFEatures.RepackingGroupItem = True Then
                    gStrMastersMenu(26) = Trim("GroupItem")
                Else
                    frmMDIParent.GroupItemToolStripMenuItem.Visible = False
                End If
            Else
                frmMDIParent.GroupItemToolStripMenuItem.Visible = False
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "CATEGORY", True, "") = True Then
                gStrMastersMenu(2) = Trim("Category")
            Else
                frmMDIParent.TSMcategory.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "DEPARTMENT", True, "") = True Then
                gStrMastersMenu(3) = Trim("Department")
            Else
                frmMDIParent.TSMDepartment.Visible = False
            End If

            ' When tax mode is zero, the HSN permission is not checked at all. The HSN item was
            ' already hidden by the tax mode line above.
            If DCSApp.IntTaxmodeNONEVATGST > 0 Then
                If CheckUserPermission(UserActivity.DisplayWindow, "HSNCode", True, "") = True Then
                    gStrMastersMenu(4) = Trim("HSNCode")
                Else
                    frmMDIParent.TSMHSNCODE.Visible = False
                End If
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "MANUFACTURER", True, "") = True Then
                gStrMastersMenu(5) = Trim("Manufacturer")
            Else
                frmMDIParent.TSMManufacturer.Visible = False
            End If


            ' Product group shares the repacking licence with group item and is stored in slot 6.
            If SoftwareFEatures.RepackingGroupItem = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "ProductGroup", True, "") = True Then
                    gStrMastersMenu(6) = Trim("ProductGroup")
                Else
                    frmMDIParent.TSMProductGroup.Visible = False
                End If
            Else
                frmMDIParent.TSMProductGroup.Visible = False
            End If


            ' VB's And does not short-circuit, so CheckUserPermission is still called when
            ' blnAgent is false. Either a denied permission or a false flag hides the agent item.
            If CheckUserPermission(UserActivity.DisplayWindow, "Agent", True, "") = True And DCSApp.blnAgent = True Then
                If DCSApp.blnAgent = True Then gStrMastersMenu(7) = Trim("Agent")
            Else
                frmMDIParent.tsmAgent.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Employee", True, "") = True Then
                gStrMastersMenu(8) = Trim("Employee")
            Else
                frmMDIParent.TSMEmployee.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "EmployeeCategory", True, "") = True Then
                gStrMastersMenu(9) = Trim("EmployeeCategory")
            Else
                frmMDIParent.tsmEMPcategory.Visible = False
            End If

            ' If permission is granted but BlnCostCentre is false, no caption is stored and the
            ' item is not hidden here. It stays hidden from the seeding step, which used the same
            ' flag. Tax class and tax mode behave the same way when tax mode is zero.
            If CheckUserPermission(UserActivity.DisplayWindow, "CostCentre", True, "") = True Then
                If DCSApp.BlnCostCentre = True Then gStrMastersMenu(10) = Trim("Cost Centre")
            Else
                frmMDIParent.tsmCostCentre.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "VoucherType", True, "") = True Then
                gStrMastersMenu(11) = Trim("Voucher Type")
            Else
                frmMDIParent.tsmVoucherType.Visible = False
            End If

            ' Ledger and account group also need the FinancialAccounts licence. Without it they
            ' are hidden whatever the permission.
            If CheckUserPermission(UserActivity.DisplayWindow, "Ledger", True, "") = True And SoftwareFEatures.FinancialAccounts = True Then
                gStrMastersMenu(12) = Trim("Ledger")
            Else
                frmMDIParent.tsmLedger.Visible = False
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "AccountGroup", True, "") = True And SoftwareFEatures.FinancialAccounts = True Then
                gStrMastersMenu(14) = Trim("AccountGroup")
            Else
                frmMDIParent.TSMAccountGroup.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Customer", True, "") = True Then
                gStrMastersMenu(16) = Trim("Customer")
            Else
                frmMDIParent.tsmCustomer.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Supplier", True, "") = True Then
                gStrMastersMenu(17) = Trim("Supplier")
            Else
                frmMDIParent.tsmSupplier.Visible = False
            End If

            ' Visibility depends on the permission and on CurrencyExchange, while blnCurrency
            ' decides only whether the caption is stored. With blnCurrency false, the caption is
            ' absent but the item keeps the visibility it had before.
            If CheckUserPermission(UserActivity.DisplayWindow, "Currency", True, "") = True And SoftwareFEatures.CurrencyExchange = True Then

                If DCSApp.blnCurrency = True Then
                    gStrMastersMenu(18) = Trim("Currency")
                End If
            Else
                frmMDIParent.tsmCurrency.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "TaxClass", True, "") = True Then
                If DCSApp.IntTaxmodeNONEVATGST > 0 Then gStrMastersMenu(20) = Trim("TaxClass")
            Else
                frmMDIParent.tsmTaxClass.Visible = False
            End If

            ' Area follows the agent pattern. The permission and Blnarea must both hold, otherwise
            ' the item is hidden.
            If CheckUserPermission(UserActivity.DisplayWindow, "Area", True, "") = True And DCSApp.Blnarea = True Then
                If DCSApp.Blnarea = True Then gStrMastersMenu(21) = Trim("Area")
            Else
                frmMDIParent.tsmArea.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Unit", True, "") = True Then
                gStrMastersMenu(22) = Trim("Unit")
            Else
                frmMDIParent.tsmUnit.Visible = False
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "State", True, "") = True Then
                gStrMastersMenu(23) = Trim("State")
            Else
                frmMDIParent.tsmState.Visible = False
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "TaxMode", True, "") = True Then
                If DCSApp.IntTaxmodeNONEVATGST > 0 Then gStrMastersMenu(24) = Trim("TaxMode")
            Else
                frmMDIParent.tsmTaxMode.Visible = False
            End If


            ' Messaging needs the permission and the WhatsappEmailSMS licence to stay visible.
            ' BlnMessaging additionally decides whether the caption is stored in slot 25.
            If CheckUserPermission(UserActivity.DisplayWindow, "MessagingMaster", True, "") = True And SoftwareFEatures.WhatsappEmailSMS = True Then
                If DCSApp.BlnMessaging = True Then gStrMastersMenu(25) = Trim("MessagingMaster")
            Else
                frmMDIParent.TSMMessaging.Visible = False
            End If

        Catch EX
            ' Reports the error without restoring the cursor, and execution continues into the
            ' second phase.
            MsgBox(EX.Message, MsgBoxStyle.Exclamation)
        End Try

        Try

            Dim cntCompanies As Integer
            Dim cntMenu As Long = 0

            Dim sqlObj As New sqlControl
            Dim sqlObj2 As New sqlControl
            ' inittblvchtype loads the voucher types into mytblVchtype and returns a count used to
            ' size the transaction arrays. ReDim gives cntCompanies plus one slots, indexed 0 to
            ' cntCompanies.
            cntCompanies = inittblvchtype()
            ReDim gStrTransMenu(cntCompanies)

            ReDim gStrTransMenuID(cntCompanies)
            ReDim gStrTransMenuShortKey(cntCompanies)

            ' The analysis array gets eleven slots (0 to 10). Only slots 0 to 8 are assigned
            ' below.
            ReDim gStrAnalysisMenu(10)

            ' Walks every loaded voucher type up to the upper bound of the ID array. The parallel
            ' arrays ActiveStatus, ParentID, VchType and ShortKey are read at the same index, so
            ' they must be at least as long.
            For i As Long = 0 To UBound(mytblVchtype.VchTypeID)

                ' A row becomes a top-level entry only when it is active (Val of ActiveStatus is
                ' 1) and its own ID equals its ParentID. Rows whose parent is another type are not
                ' listed by this branch.
                If Val(mytblVchtype.ActiveStatus(i)) = 1 And Val(mytblVchtype.VchTypeID(i)) = Val(mytblVchtype.ParentID(i)) Then

                    Dim strCompany As String = mytblVchtype.VchType(i)

                    ' The permission key is the voucher type ID followed by KEY, so ID 5 is
                    ' checked as "5KEY". The caption, ID and shortcut are written at the same
                    ' index, which keeps the three arrays aligned.
                    If CheckUserPermission(UserActivity.DisplayWindow, mytblVchtype.VchTypeID(i) & "KEY", True, "") = True Then
                        gStrTransMenu(cntMenu) = mytblVchtype.VchType(i)
                        gStrTransMenuID(cntMenu) = mytblVchtype.VchTypeID(i)
                        gStrTransMenuShortKey(cntMenu) = mytblVchtype.ShortKey(i)
                    End If
                    ' The counter advances even when permission is denied, which leaves an empty
                    ' slot. For example, parent A (ID 1) granted and parent B (ID 2) denied give
                    ' gStrTransMenu(0) = "A", slot 1 as Nothing, and cntMenu ending at 2.
                    cntMenu = cntMenu + 1

                    ' With ExtraVoucherCreation on, the child voucher types of this parent are
                    ' placed right after it in the arrays.
                    If SoftwareFEatures.ExtraVoucherCreation = True Then
                        ' mytblVchtypelOCATE is called with 0 and the parent ID. Its result is
                        ' used as the highest index read from mytblVchtypeChild, and children are
                        ' listed only when that result is above zero.
                        Dim intCountAuditMap As Integer = mytblVchtypelOCATE(0, CInt(Val(mytblVchtype.ParentID(i))))
                        If intCountAuditMap > 0 Then
                            ' The loop bounds are inclusive, so a result of 2 reads child rows 0,
                            ' 1 and 2. Unlike parents, a child advances the counter only when it
                            ' is active and permitted, so denied children leave no gap.
                            For i2 As Integer = 0 To intCountAuditMap
                                If mytblVchtypeChild.ActiveStatus(i2) = 1 Then
                                    If CheckUserPermission(UserActivity.DisplayWindow, mytblVchtypeChild.VchTypeID(i2) & "KEY", True, "") = True Then

                                        ' Four spaces and a bullet indent the child's caption
                                        ' under its parent. The child's ID and shortcut are stored
                                        ' unchanged.
                                        gStrTransMenu(cntMenu) = "    • " & mytblVchtypeChild.VchType(i2)
                                        gStrTransMenuID(cntMenu) = mytblVchtypeChild.VchTypeID(i2)
                                        gStrTransMenuShortKey(cntMenu) = mytblVchtypeChild.ShortKey(i2)
                                        cntMenu = cntMenu + 1
                                    End If
                                End If
                            Next
                        End If
                    End If


                End If


            Next


            ' Analysis entries are set independently, each by its own permission key. Some are
            ' also gated by a licence flag, such as FinancialAccounts for the cheque register.
            If CheckUserPermission(UserActivity.DisplayWindow, "Biz Search", True, "") = True Then
                gStrAnalysisMenu(0) = Trim("Biz Search")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Edit Window", True, "") = True Then
                gStrAnalysisMenu(1) = Trim("Edit Window")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "22KEY", True, "") = True Then
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "23KEY", True, "") = True Then
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Cheque Register", True, "") = True And SoftwareFEatures.FinancialAccounts = True Then
                gStrAnalysisMenu(2) = Trim("Cheque Register")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Item Analysis", True, "") = True Then
                gStrAnalysisMenu(3) = Trim("Item Analysis")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "GiftVoucherView", True, "") = True And SoftwareFEatures.CustomerOffer = True Then
                gStrAnalysisMenu(8) = Trim("GiftVoucherView")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Item View", True, "") = True Then
                gStrAnalysisMenu(4) = Trim("Item View")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Customer View", True, "") = True Then
                gStrAnalysisMenu(5) = Trim("Customer View")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Supplier View", True, "") = True Then
                gStrAnalysisMenu(6) = Trim("Supplier View")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "DashBoard", True, "") = True Then
                gStrAnalysisMenu(8) = Trim("DashBoard")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Customer Analysis", True, "") = True Then
                gStrAnalysisMenu(7) = Trim("Customer Analysis")
            End If


            ' The entire accounts menu is gated by FinancialAccounts. Without it, gStrAccountsMenu
            ' keeps all 13 of its slots empty. Permission keys are written without spaces
            ' ("DayBook"), while the stored captions contain them ("Day Book").
            If SoftwareFEatures.FinancialAccounts = True Then

                If CheckUserPermission(UserActivity.DisplayWindow, "DayBook", True, "") = True Then
                    gStrAccountsMenu(0) = Trim("Day Book")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "CashBook", True, "") = True Then
                    gStrAccountsMenu(1) = Trim("Cash Book")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "TrialBalance", True, "") = True Then
                    gStrAccountsMenu(2) = Trim("Trial Balance")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "ProfitandLossAccount", True, "") = True Then
                    gStrAccountsMenu(3) = Trim("Profit and Loss Account")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "BalanceSheet", True, "") = True Then
                    gStrAccountsMenu(4) = Trim("Balance Sheet")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "ReceiptsPaymentsAccount", True, "") = True Then
                    gStrAccountsMenu(5) = Trim("Receipts Payments Account")
                End If
                If CheckUserPermission(UserActivity.DisplayWindow, "ReceiptsPaymentsBankColumnar", True, "") = True Then
                    gStrAccountsMenu(6) = Trim("Receipts Payments Bank Columnar")
                End If
                If CheckUserPermission(UserActivity.DisplayWindow, "IncomeandExpenditureAccount", True, "") = True Then
                    gStrAccountsMenu(7) = Trim("Income and Expenditure Account")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "CashFlow", True, "") = True Then
                    gStrAccountsMenu(8) = Trim("Cash Flow")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "FundFlow", True, "") = True Then
                    gStrAccountsMenu(9) = Trim("Fund Flow")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "RatioAnalysis", True, "") = True Then
                    gStrAccountsMenu(10) = Trim("Ratio Analysis")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "NegativeLedger", True, "") = True Then
                    gStrAccountsMenu(11) = Trim("Negative Ledger")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "BankReconciliation", True, "") = True Then
                    gStrAccountsMenu(12) = Trim("Bank Reconciliation")
                End If

            End If


            ' Report slots 1 to 12 and 16 to 19 are used here. Slots 0, 13 to 15, 20 and 21 stay
            ' empty.
            If CheckUserPermission(UserActivity.DisplayWindow, "StockReports", True, "") = True Then
                gStrReportMenu(1) = Trim("Stock Reports")
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "SalesReports", True, "") = True Then
                gStrReportMenu(2) = Trim("Sales Reports")
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "SalesReturnReports", True, "") = True Then
                gStrReportMenu(3) = Trim("Sales Return Reports")
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseReports", True, "") = True Then
                gStrReportMenu(4) = Trim("Purchase Reports")
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseReturnReports", True, "") = True Then
                gStrReportMenu(5) = Trim("Purchase Return Reports")
            End If


            ' The delivery note, receipt note, sales order and purchase order reports (slots 6 to
            ' 9) all need the OrderDeliveryNoteproces licence.
            If SoftwareFEatures.OrderDeliveryNoteproces = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "DeliveryNoteReports", True, "") = True Then
                    gStrReportMenu(6) = Trim("DeliveryNote Reports")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "ReceiptNoteReports", True, "") = True Then
                    gStrReportMenu(7) = Trim("ReceiptNote Reports")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "SalesOrderReports", True, "") = True Then
                    gStrReportMenu(8) = Trim("SalesOrder Reports")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseOrderReports", True, "") = True Then
                    gStrReportMenu(9) = Trim("PurchaseOrder Reports")
                End If
            End If

            ' Stock transfer reports need the licence-level cost centre flag, the company-level
            ' cost centre flag and the permission, all three.
            If SoftwareFEatures.BlnCostCentre = True Then
                If DCSApp.BlnCostCentre = True Then
                    If CheckUserPermission(UserActivity.DisplayWindow, "StockTransferReports", True, "") = True Then
                        gStrReportMenu(10) = Trim("Stock Transfer Reports")
                    End If
                End If
            End If

            If SoftwareFEatures.FinancialAccounts = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "AccountsReports", True, "") = True Then
                    gStrReportMenu(11) = Trim("Accounts Reports")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "AnalysisReports", True, "") = True Then
                    gStrReportMenu(12) = Trim("Analysis Reports")
                End If
            End If

            ' Slot 16 holds "VAT Report" when tax mode is 1 and "GST Report" when it is 2. Any
            ' other tax mode leaves the slot empty.
            If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                If CheckUserPermission(UserActivity.DisplayWindow, "VATReport", True, "") = True Then
                    gStrReportMenu(16) = Trim("VAT Report")
                End If
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then

                If CheckUserPermission(UserActivity.DisplayWindow, "GSTReport", True, "") = True Then
                    gStrReportMenu(16) = Trim("GST Report")
                End If
            End If

            If SoftwareFEatures.FinancialAccounts = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "RepackingReports", True, "") = True Then
                    gStrReportMenu(17) = Trim("Repacking Reports")
                End If


                If CheckUserPermission(UserActivity.DisplayWindow, "PhysicalStockReports", True, "") = True Then
                    gStrReportMenu(18) = Trim("Physical Stock Reports")
                End If
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "QuotationReport", True, "") = True Then
                gStrReportMenu(19) = Trim("Quotation Reports")
            End If


            ' User group, user, change password and activity monitor are gated by
            ' FinancialAccounts. The Logout and Exit entries below are set unconditionally, so
            ' they are always offered.
            If SoftwareFEatures.FinancialAccounts = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "User Group", True, "") = True Then
                    gStrUserAdminMenu(1) = Trim("User Group")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "User", True, "") = True Then
                    gStrUserAdminMenu(2) = Trim("User")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "Change Password", True, "") = True Then
                    gStrUserAdminMenu(3) = Trim("Change Password")
                End If

                If CheckUserPermission(UserActivity.DisplayWindow, "Activity Monitor", True, "") = True Then
                    gStrUserAdminMenu(4) = Trim("Activity Monitor")
                End If
            End If

            gStrUserAdminMenu(5) = Trim("Logout")
            gStrUserAdminMenu(6) = Trim("Exit")

            ' Tools entries combine a permission key with a licence flag or company setting where
            ' one applies.
            If CheckUserPermission(UserActivity.DisplayWindow, "CommandWindow", True, "") = True Then
                gStrToolsMenu(1) = Trim("CommandWindow")
            End If


            If CheckUserPermission(UserActivity.DisplayWindow, "DataMigration", True, "") = True Then
                gStrToolsMenu(2) = Trim("DataMigration")
            End If

            If SoftwareFEatures.BarCode = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "BarcodeManager", True, "") = True Then
                    gStrToolsMenu(3) = Trim("BarcodeManager")
                End If
            End If

            If SoftwareFEatures.pricelist = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "PricelistUpdator", True, "") = True Then
                    gStrToolsMenu(4) = Trim("PricelistUpdator")
                End If
            End If

            If SoftwareFEatures.MobileAppNexeraConnect = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "ERPConnect", True, "") = True Then
                    gStrToolsMenu(5) = Trim("ERPConnect")
                End If
            End If

            ' Batch deactivator depends on the company's batch code setting rather than on a
            ' licence flag.
            If DCSApp.blnBatchCode = True Then
                If CheckUserPermission(UserActivity.DisplayWindow, "BatchDeactivator", True, "") = True Then
                    gStrToolsMenu(6) = Trim("BatchDeactivator")
                End If
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Backup Database", True, "") = True Then
                gStrToolsMenu(7) = Trim("Backup Database")
            End If

            ' Restore database needs both the permission and DCSApp.gBlnIsAdmin.
            If CheckUserPermission(UserActivity.DisplayWindow, "Restore Database", True, "") = True Then
                If DCSApp.gBlnIsAdmin = True Then
                    gStrToolsMenu(8) = Trim("Restore Database")
                End If
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "Unicode Language Editor", True, "") = True Then
                gStrToolsMenu(9) = Trim("Unicode Language Editor")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "GroupSMS", True, "") = True Then
                gStrToolsMenu(10) = Trim("GroupSMS")
            End If

            If CheckUserPermission(UserActivity.DisplayWindow, "WhatsApp Message", True, "") = True Then
                gStrToolsMenu(11) = Trim("WhatsApp Message")
            End If

            ' Transaction Transformation is considered only when DCSApp.CDKEY equals one of the
            ' seven listed values, and even then it still needs its permission.
            If DCSApp.CDKEY = "CDKEY-PLACEHOLDER-1" Or DCSApp.CDKEY = "CDKEY-PLACEHOLDER-2" Or DCSApp.CDKEY = "CDKEY-PLACEHOLDER-3" Or
                DCSApp.CDKEY = "CDKEY-PLACEHOLDER-4" Or DCSApp.CDKEY = "CDKEY-PLACEHOLDER-5" Or DCSApp.CDKEY = "CDKEY-PLACEHOLDER-6" Or DCSApp.CDKEY = "CDKEY-PLACEHOLDER-7" Then
                If CheckUserPermission(UserActivity.DisplayWindow, "Transaction Transformation", True, "") = True Then
                    gStrToolsMenu(11) = Trim("Transaction Transformation")
                End If
            End If


            ' For administrators, "Clear all Data" is stored with no permission key checked.
            If DCSApp.gBlnIsAdmin = True Then
                gStrToolsMenu(4) = Trim("Clear all Data")
            End If

            ' The main menu uses slots 0 to 6, 8 and 9. Slot 7 is left empty.
            gStrMainMenu(0) = Trim("Settings")
            gStrMainMenu(1) = Trim("Masters")
            gStrMainMenu(2) = Trim("Transactions")
            gStrMainMenu(3) = Trim("Analysis")
            gStrMainMenu(4) = Trim("Accounts")
            gStrMainMenu(5) = Trim("Reports")
            gStrMainMenu(6) = Trim("User Admin")
            gStrMainMenu(8) = Trim("Tools")
            ' The windows, help, contact and online order captions are fixed and do not depend on
            ' any permission.
            gStrWindowsMenu(0) = "Minimize All Windows"
            gStrWindowsMenu(1) = "Close All Windows"
            gStrhelpmenu(0) = "Quick Referance"
            gStrhelpmenu(1) = "Download Update"
            gStrhelpmenu(2) = "Join in Fb"
            gStrhelpmenu(3) = "Youtube Tutorial"


            gStrcontactusmenu(0) = "Whatsapp Chat"
            gStrcontactusmenu(1) = "Complaint Register "
            gStrcontactusmenu(2) = "AMC Taken"
            gStrcontactusmenu(3) = "Support"
            gStrOnlineOrders(0) = "E Commerce"

            ' AddAddressBar is given an empty string variable, and the parent's fillmenu runs
            ' next. Both run only after every array above is filled, and both are skipped if an
            ' earlier step in this phase threw.
            Dim lNg As String = ""
            Call AddAddressBar(lNg)
            Call frmMDIParent.fillmenu()

            ' The label text, font change and cursor reset happen only when the whole second phase
            ' succeeds.
            Me.lblSoftwareType.Text = DCSApp.SoftwareType
            Me.lblCDKey.Font = New Drawing.Font("Tahoma", 7, FontStyle.Bold)
            Me.Cursor = Cursors.Default

        Catch ex2 As Exception
            ' Restores the cursor on the failure path too, so the form is not left showing the
            ' busy cursor.
            Me.Cursor = Cursors.Default
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation)
        End Try



        ' Runs outside both Try blocks, so it executes even when either phase failed. It loads the
        ' explorer grid from whatever gStrMainMenu holds at that point. An exception here is not
        ' caught in this method and reaches the caller.
        Call FillExplorerMenuArrayToGrid(gStrMainMenu, 0, False)
        Me.Opacity = 50
    End Sub


End Class
