' Opens the application window that a caller asks for. The window is chosen by its name, or by the
' voucher type's parent ID when a voucher type ID is given. On the name route, display permission
' is checked and the request is recorded as a recent document. One Select then creates or reuses a
' form, makes it an MDI child of frmMDIParent, lays it out with DockChildForm, shows it and calls
' its load method with the edit mode and record ID. On the voucher route, the type is looked up in
' mytblVchtype and the counter session and permission are checked. A transaction form is then
' picked by parent ID; it can import a clstransactionStockJournal and close again. Both routes
' restore the MDI parent's cursor at the end or when any exception is caught.
Partial Module mdlMain

    ''' <summary>
    ''' Returns True when a window was opened or launched. It returns False when a permission,
    ''' edit-mode or session check stops the request, and also for the cases that never set the
    ''' result. FormName is matched without regard to case, and only when VchtypeID is zero.
    ''' EditMode together with refID picks the record to edit. Passingform, loadtomemoryOnly,
    ''' BlnOpenIndividual, trans and strImportResult only affect the item master and voucher forms.
    ''' ReportFromDate, ReportToDate, AnalysisOpenFromWindow, CCID and BatchUnique only reach the
    ''' item analysis window.
    ''' </summary>
    Function LoadForm(ByVal FormName As String, Optional ByVal EditMode As Boolean = False, Optional ByVal refID As Long = 0, Optional ByVal blnSupressUserPermission As Boolean = False, Optional ByVal VchtypeID As Long = 0, Optional ByVal ParentVchTypeID As Long = 0, Optional ByVal BlnOpenIndividual As Boolean = False, Optional ByVal blnNoStartTrans As Boolean = False, Optional ByVal Passingform As Form = Nothing,
                      Optional loadtomemoryOnly As Boolean = False,
                      Optional ByVal trans As clstransactionStockJournal = Nothing,
                      Optional ByRef strImportResult As String = "", Optional ReportFromDate As DateTime = Nothing, Optional ReportToDate As DateTime = Nothing, Optional AnalysisOpenFromWindow As String = "", Optional CCID As Integer = 0, Optional BatchUnique As String = "") As Boolean
        Try

            ' Starts as False. Every Exit Function, and every case that does not assign it,
            ' therefore reports that no window was opened. A True result only comes from a case
            ' that sets it explicitly.
            LoadForm = False
            Dim blnMoreWindowCreation As Boolean
            Dim TouchWindow As Boolean
            Dim VchTypeName As String

            ' Product Group is renamed before the permission check, so permission is checked under
            ' the new name. Example: with DCSApp.blnManuUnit True, "Product Group" becomes
            ' "LineNo" and reaches the LineNo case; otherwise it becomes "ProductGroup". Both of
            ' those cases open frmProductGroup.
            If FormName = "Product Group" Then
                If DCSApp.blnManuUnit Then
                    FormName = "LineNo"
                Else
                    FormName = "ProductGroup"
                End If
            End If

            ' A zero voucher type ID selects the name route. Any non-zero ID ignores FormName and
            ' routes by the voucher type's parent instead.
            If Val(VchtypeID.ToString) = 0 Then
                ' Allow Users To Exit the system Even if Edit permission is not granted.
                If FormName.ToUpper = "LOGOUT" Or FormName.ToUpper = "EXIT" Then
                Else
                    ' Display permission is checked under the window name, after any renaming
                    ' above. A refusal returns False before anything is recorded or opened.
                    ' Several cases below also check a second, narrower permission key.
                    If CheckUserPermission(UserActivity.DisplayWindow, FormName, False, "") = False Then Exit Function
                End If

                ' Recorded before the Select runs, so the request goes into recent documents
                ' whether or not a case below matches it. On this route the parent type is always
                ' passed as 0.
                AddToRecentDocuments(VchtypeID, FormName, 0, EditMode, refID)
                Dim Cursor As Cursor

                ' Every label is upper-case, either written that way or passed through ToUpper or
                ' UCase, so FormName matches in any casing. Example: "Customer View" becomes
                ' "CUSTOMER VIEW". Forms created with New give a separate window on each call.
                ' Cases that use a form's default instance (frmBackupManager, frmEndOfYear,
                ' frmMasterSettings, frmDataMigration and others) bring back one shared window.
                Select Case UCase(FormName.ToString.ToUpper)


                    Case "DeleteCompany".ToUpper
                        ' LoadWindow in Settings mode decides whether the backup manager can open
                        ' for the current company. On success, the settings button handler is
                        ' called directly so the settings view is active before the window
                        ' appears. On failure, the default instance is closed and disposed, so the
                        ' next use of frmBackupManager gets a fresh instance. The result stays
                        ' False in both outcomes.
                        If frmBackupManager.LoadWindow(frmBackupManager.BackupRestore.Settings, DCSApp.CompanyCode) = True Then
                            frmBackupManager.MdiParent = frmMDIParent
                            frmBackupManager.btnSettings_Click(Nothing, Nothing)
                            frmBackupManager.Show()
                            frmBackupManager.Focus()
                        Else
                            frmBackupManager.Close()
                            frmBackupManager.Dispose()
                        End If


                    Case "BACKUP DATABASE", "BACKUPDATABASE"
                        ' An external BackupMGR.exe in the startup folder takes priority over the
                        ' built-in backup window.
                        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\BackupMGR.exe") Then
                            ' The argument string joins the SQL server name and the company code
                            ' with fixed "<>"-delimited fields. Example: server S and company C
                            ' give "S<>1<>C<>101". Shell returns without waiting, so the backup
                            ' runs as a separate process.
                            Call Shell(Application.StartupPath + "\BackupMGR.exe  " & DCSApp.SqlServerName & "<>1" & "<>" & DCSApp.CompanyCode & "<>101", AppWinStyle.NormalFocus)
                        Else
                            ' Without the external tool, the backup window is shown modally, so
                            ' this call blocks until the window closes. A load failure disposes
                            ' the default instance, as in the delete-company case.
                            If frmBackupManager.LoadWindow(frmBackupManager.BackupRestore.Backup, DCSApp.CompanyCode) = True Then
                                frmBackupManager.ShowDialog()
                            Else
                                frmBackupManager.Close()
                                frmBackupManager.Dispose()
                            End If
                        End If


                    Case "GROUPSMS"
                        Dim frm As New frmGroupSMS

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")

                        frm.Show()
                        ' Loadwindow runs after Show, with fixed arguments, on a window docked to
                        ' fill the MDI area.
                        frm.Loadwindow(2, 0, 0, "", "", "")
                        frm.Focus()
                        LoadForm = True

                    Case "WhatsApp Message".ToUpper


                        ' The messaging program is an external executable in a MessagingApp
                        ' subfolder. It receives the server name and company code in a single
                        ' argument string with fixed separator text. Process.Start does not wait
                        ' for it to finish.
                        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\MessagingApp\MessagingApp.exe") Then
                            Dim arg As String = DCSApp.SqlServerName & ";æ" & DCSApp.CompanyCode & ";" & "ææææææ"
                            Dim path As String = Application.StartupPath & "\MessagingApp\MessagingApp.exe"
                            Dim mstartinfo As New ProcessStartInfo(path)
                            mstartinfo.Arguments = arg
                            Process.Start(mstartinfo)
                        Else
                            MessageBox.Show("MessagingApp.exe is not found in Application Path")
                        End If
                        ' Set to True even when the executable is missing and only the message box
                        ' appeared.
                        LoadForm = True


                    Case "EWAYBILL"

                        Dim frm As New frmEwaybill


                        ' The default instance frmEwaybill is the one that gets parented, docked
                        ' and shown. Repeated requests therefore bring back the same window.
                        frmEwaybill.MdiParent = frmMDIParent
                        DockChildForm(frmEwaybill, "full")


                        frmEwaybill.Show()
                        frmEwaybill.Focus()
                        LoadForm = True

                    Case "TRANSACTION TRANSFORMATION"
                        Dim frm As New frmTransactionTransformation


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")

                        frm.Show()
                        frm.Focus()
                        LoadForm = True
                    Case "ENDOFYEAR"
                        ' frmEndOfYear is a default instance docked with an empty layout string.
                        ' This case does not set the result to True.
                        frmEndOfYear.MdiParent = frmMDIParent
                        DockChildForm(frmEndOfYear, "")

                        frmEndOfYear.Show()
                        frmEndOfYear.Focus()
                    Case "MessagingMaster".ToUpper
                        Dim frm As New frmMessagingMaster

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()

                        ' With no record given, the messaging master opens record 1 in edit mode
                        ' rather than starting a new entry. Example: refID 0 with EditMode False
                        ' becomes EditMode True with refID 1. A non-zero refID is passed on
                        ' unchanged.
                        If refID = 0 Then
                            EditMode = True
                            refID = 1
                        End If
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "MASTERSETTINGS"


                        ' Master settings only open in edit mode; otherwise NotifyIcon shows a
                        ' notice instead. In both outcomes the result stays False.
                        If EditMode = True Then


                            frmMasterSettings.MdiParent = frmMDIParent
                            DockChildForm(frmMasterSettings, "")
                            frmMasterSettings.Loadwindow(EditMode, refID)

                            frmMasterSettings.Show()
                            frmMasterSettings.Focus()
                        Else
                            NotifyIcon("Master Settings Edit", "This window Is avaliable For Editing only", 5000)
                        End If

                    Case "CREATECOMPANY"
                        ' Company creation opens modally and blocks until the dialog closes. The
                        ' result stays False.
                        frmCompanySettings.ShowDialog()

                    Case "CURRENCY"

                        Dim frm As New frmCurrency

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "CURRENCYEXCHANGE", "CURRENCY EXCHANGE"

                        Dim frm As New FrmCurrencyExchage

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")
                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "USER"

                        Dim frm As New frmUser


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "State".ToUpper

                        Dim frm As New frmStates


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "TAXMODE"
                        Dim frm As New frmTaxMode


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")
                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "HSNCODE"
                        Dim frm As New frmHsnCode


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "LEDGER"

                        ' Editing needs a record, so edit mode with refID 0 returns False before
                        ' any form is created. The same guard is used for customers, suppliers,
                        ' cost centres and the item master.
                        If refID = 0 And EditMode = True Then
                            Exit Function
                        End If
                        Dim frm As New frmLedger

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "vertical")

                        frm.Show()
                        ' One frmLedger class serves general, tax, customer and supplier ledgers,
                        ' and the third argument selects which. Only the general ledger is docked
                        ' with "vertical".
                        frm.Loadwindow(EditMode, refID, "Ledger")
                        frm.Focus()
                        LoadForm = True
                    Case "DashBoard".ToUpper
                        ' A second check under the key "DashBoard". On refusal, Exit Select leaves
                        ' the result False but still runs the cursor reset after the Select.
                        If CheckUserPermission(UserActivity.DisplayWindow, "DashBoard", False, "") = False Then Exit Select

                        Dim frm As New frmDashBoard
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        frm.Loadwindow()
                        frm.Focus()
                        LoadForm = True

                    Case "TaxLedger".ToUpper

                        Dim frm As New frmLedger

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID, "TaxLedger")
                        frm.Focus()
                        LoadForm = True

                    ' CUSTOMER and PARTY both open the customer ledger.
                    Case "CUSTOMER", "PARTY"
                        If refID = 0 And EditMode = True Then
                            Exit Function
                        End If
                        Dim frm As New frmLedger

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID, "Customer")
                        frm.Focus()
                        LoadForm = True
                    Case "SUPPLIER"
                        If refID = 0 And EditMode = True Then
                            Exit Function
                        End If

                        Dim frm As New frmLedger

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID, "Supplier")
                        frm.Focus()
                        LoadForm = True

                    ' Three spellings of cost centre lead to the same case.
                    Case UCase("Cost Centre"), UCase("CostCentre"), "COSTCENTER"

                        If refID = 0 And EditMode = True Then
                            Exit Function
                        End If

                        Dim frm As New frmCostCentre

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "ITEMMASTER"

                        If refID = 0 And EditMode = True Then
                            Exit Function
                        End If

                        ' The item master is stored in the shared MyItemMaster field rather than a
                        ' local variable. Other code can therefore reach the most recently opened
                        ' item master. Each request replaces the field with a new form.
                        MyItemMaster = New frmItemMaster
                        MyItemMaster.MdiParent = frmMDIParent
                        DockChildForm(MyItemMaster, "")

                        MyItemMaster.Show()
                        MyItemMaster.Loadwindow(EditMode, refID)

                        ' The calling form is handed to the item master through the property that
                        ' matches its Name. The Name is compared with the Name of each of the
                        ' three transaction forms' default instances. A caller whose Name matches
                        ' none of them is not passed on.
                        If Passingform Is Nothing Then
                        Else
                            If Passingform.Name = frmInwardtransaction.Name Then
                                MyItemMaster.PassformInwardOutward = Passingform
                            ElseIf Passingform.Name = frmtransaction.Name Then
                                MyItemMaster.Passform = Passingform
                            ElseIf Passingform.Name = frmRepacking.Name Then
                                MyItemMaster.PassformRepacking = Passingform
                            End If
                        End If

                        MyItemMaster.Focus()
                        LoadForm = True

                    Case "GROUPITEM"


                        Dim frm As New frmGroupItem

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)

                        If Passingform Is Nothing Then
                        Else

                        End If


                        frm.Focus()
                        LoadForm = True
                    Case "AGENT"
                        Dim frm As New frmAgent

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True


                    Case "UNIT"
                        Dim frm As New frmUnit


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case UCase("CurrencyExchange")
                        Dim frm As New FrmCurrencyExchage


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "TAXCLASS"
                        Dim frm As New frmTaxClass


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True


                    Case "EMPLOYEE"
                        Dim frm As New frmEmployee


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "EMPLOYEECATEGORY"
                        Dim frm As New frmEmployeeCategory

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True


                    Case UCase("ProductGroup")
                        Dim frm As New frmProductGroup

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    ' Reached when "Product Group" was renamed for a manufacturing unit. It opens
                    ' the same frmProductGroup as the ProductGroup case.
                    Case UCase("LineNo")
                        Dim frm As New frmProductGroup

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "MANUFACTURER", "MANUFACTURE"
                        Dim frm As New frmManufacturer


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "CATEGORY", "CATEGORY"
                        Dim frm As New frmCategory


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "DEPARTMENT"
                        Dim frm As New frmDepartment


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "VOUCHERTYPE", "VCHTYPE", "VOUCHER TYPE", "VOUCHERTYPE"
                        ' When SoftwareFEatures.ExtraVoucherCreation is False, a request to create
                        ' a new voucher type shows a critical message. The window still opens
                        ' after the message, and edit mode shows no message at all.
                        If Not SoftwareFEatures.ExtraVoucherCreation Then
                            If EditMode = False Then

                                MsgBox("Unable To create New Voucher types.", MsgBoxStyle.Critical)
                            End If

                        End If
                        Dim frm As New frmVouchertype


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case "TAXCLASS", "TAXCLASS"
                        Dim frm As New frmTaxClass


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "ACCOUNTGROUP"
                        Dim frm As New frmAccountsGroup

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "USER GROUP", "USERGROUP"
                        Dim frm As New frmUserGroup

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True

                    Case "AREA"
                        Dim frm As New frmArea

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Loadwindow(EditMode, refID)
                        frm.Focus()
                        LoadForm = True
                    Case UCase("UnicodeLanguageEditor")

                        Dim frm As New frmMultiLanguage

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Focus()
                        LoadForm = True


                    Case "BIZ SEARCH", "EDIT WINDOW", "EDITWINDOW"
                        Dim frm As New frmEditWindow


                        frm.MdiParent = frmMDIParent
                        ' The edit window is sized from the MDI parent instead of through
                        ' DockChildForm. Example: a parent 1200 wide and 800 high gives a window
                        ' 1160 wide and 700 high, placed at the top-left corner.
                        frm.Width = Val(frmMDIParent.Width.ToString) - 40
                        frm.Height = Val(frmMDIParent.Height.ToString) - 100
                        frm.Top = 0
                        frm.Left = 0

                        frm.Show()
                        frm.Focus()
                        LoadForm = True

                    Case "GiftVoucherView".ToUpper
                        Dim frm As New frmgiftVoucherView

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.Focus()
                        LoadForm = True
                    Case "ITEM VIEW", "ITEMVIEW"


                        ' frmSubwindow is a default instance and is shown before it becomes an MDI
                        ' child. SetFormType then sets it up as an item view, with frmMDIParent as
                        ' its first argument. Layout is suspended while the window is made visible
                        ' and resumed afterwards.
                        frmSubwindow.Show()
                        frmSubwindow.MdiParent = frmMDIParent
                        frmSubwindow.SetFormType(frmMDIParent, "", "", 1)
                        DockChildForm(frmSubwindow, "")
                        frmSubwindow.SuspendLayout()
                        frmSubwindow.Visible = True
                        frmSubwindow.ResumeLayout()
                        frmSubwindow.BringToFront()
                        ' DoEvents lets the pending show and layout messages be handled before
                        ' focus moves to the window.
                        Application.DoEvents()
                        frmSubwindow.Focus()
                        LoadForm = True
                    Case "CUSTOMER VIEW", "SUPPLIER VIEW", "CUSTOMERVIEW", "SUPPLIERVIEW"
                        Dim Frm As New frmsubWindowLedger

                        Frm.MdiParent = frmMDIParent
                        DockChildForm(Frm, "")

                        Frm.Show()
                        ' One ledger view form serves both lists. Either customer spelling selects
                        ' CUSTOMER; any other name that reached this case selects SUPPLIER.
                        If UCase(FormName.ToString.ToUpper) = "CUSTOMER VIEW" Or UCase(FormName.ToString.ToUpper) = "CUSTOMERVIEW" Then
                            Frm.SetFormType("", "CUSTOMER", 1, "")
                        Else
                            Frm.SetFormType("", "SUPPLIER", 1, "")
                        End If


                        Frm.Focus()
                        LoadForm = True


                    Case "CUSTOMERANALYSIS", "CUSTOMER ANALYSIS"

                        Dim frm As New frmCustomerAnalysis
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        ' A customer is loaded only in edit mode, using refID. Otherwise the
                        ' window opens with no customer selected.
                        If EditMode Then
                            frm.loadwindow(refID, "")
                        End If

                        frm.Focus()
                        LoadForm = True
                    Case "CHEQUEREGISTER", "CHEQUE REGISTER"

                        Dim frm As New frmChequeRegister

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")

                        frm.Show()

                        frm.Focus()
                        LoadForm = True
                    Case "ITEMANALYSIS", "ITEM ANALYSIS"


                        Dim frm As New frmItemAnalysis
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        If refID = 0 Then
                            refID = 0
                        End If
                        ' The dates are passed as dd-MMM-yyyy text. When the caller omits them,
                        ' each DateTime keeps its zero value and becomes "01-Jan-0001".
                        ' AnalysisOpenFromWindow, CCID and BatchUnique are passed through
                        ' unchanged.
                        frm.Loadwindow(refID, "", 0, Format(ReportFromDate, "dd-MMM-yyyy"), Format(ReportToDate, "dd-MMM-yyyy"), "", AnalysisOpenFromWindow, CCID, BatchUnique)
                        frm.Focus()
                        LoadForm = True

                    Case "STOCKREPORTS"
                        ' Each report window checks a second permission under its own key after
                        ' the name check, and a refusal returns False. Each opens a new
                        ' frmMyreports, and LoadReports receives a category name and a number.
                        If CheckUserPermission(UserActivity.DisplayWindow, "StockReports", False, "") = False Then Exit Function


                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("Stock", 0)
                        frm.Focus()
                        LoadForm = True

                    Case "SalesReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "SalesReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("Sales", 1)
                        frm.Focus()
                        LoadForm = True

                    Case "SalesReturnReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "SalesReturnReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("SalesReturn", 3)
                        frm.Focus()
                        LoadForm = True


                    Case "QuotationReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "QuotationReports", False, "") = False Then Exit Function
                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("Quotation", 18)
                        frm.Focus()
                        LoadForm = True

                    Case "PurchaseReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("Purchase", 2)
                        frm.Focus()
                        LoadForm = True

                    Case "PurchaseReturnReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseReturnReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("PurchaseReturn", 4)
                        frm.Focus()
                        LoadForm = True

                    Case "DeliveryNoteReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "DeliveryNoteReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("DeliveryNote", 5)
                        frm.Focus()
                        LoadForm = True

                    Case "StockTransferReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "StockTransferReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        ' This case passes "StockTransferReports", the same as the window name.
                        ' Most other report cases drop the Reports suffix.
                        frm.LoadReports("StockTransferReports", 16)
                        frm.Focus()
                        LoadForm = True

                    Case "ReceiptNoteReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "ReceiptNoteReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("ReceiptNote", 6)
                        frm.Focus()
                        LoadForm = True

                    Case "SalesOrderReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "SalesOrderReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("SalesOrder", 14)
                        frm.Focus()
                        LoadForm = True

                    Case "PurchaseOrderReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "PurchaseOrderReports", False, "") = False Then Exit Function
                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("PurchaseOrder", 15)
                        frm.Focus()
                        LoadForm = True

                    Case "AccountsReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "AccountsReports", False, "") = False Then Exit Function

                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        ' Accounts, analysis and stock reports all pass 0 as the number and differ
                        ' only in the name string.
                        frm.LoadReports("AccountsReports", 0)
                        frm.Focus()
                        LoadForm = True

                    Case "AnalysisReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "AnalysisReports", False, "") = False Then Exit Function
                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("AnalysisReports", 0)
                        frm.Focus()
                        LoadForm = True


                    Case "RepackingReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "RepackingReports", False, "") = False Then Exit Function
                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("Repacking", 20)
                        frm.Focus()
                        LoadForm = True

                    Case "PhysicalStockReports".ToUpper
                        If CheckUserPermission(UserActivity.DisplayWindow, "PhysicalStockReports", False, "") = False Then Exit Function
                        Dim frm As New frmMyreports

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.LoadReports("PhysicalStock", 41)
                        frm.Focus()
                        LoadForm = True


                    Case "DataMigration".ToUpper

                        ' Data migration and the command window use default instances, so a second
                        ' request brings back the existing window instead of opening another.
                        frmDataMigration.MdiParent = frmMDIParent
                        DockChildForm(frmDataMigration, "full")

                        frmDataMigration.Show()
                        frmDataMigration.Focus()
                        LoadForm = True

                    Case "COMMANDWINDOW".ToUpper

                        frmCommandWindow.MdiParent = frmMDIParent
                        DockChildForm(frmCommandWindow, "")
                        frmCommandWindow.Show()
                        frmCommandWindow.Focus()
                        LoadForm = True

                    Case "CHANGE PASSWORD", "CHANGEPASSWORD"


                        Dim frm As New frmChangePassword

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "")

                        frm.Show()
                        frm.loadwindow(EditMode, refID)

                        frm.Focus()
                        LoadForm = True

                    Case "PRICELISTUPDATOR"
                        Dim frm As New frmPricelist

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        frm.Focus()
                        LoadForm = True

                    Case "BatchDeactivator".ToUpper
                        ' Like the dashboard, a refusal here uses Exit Select: the result stays
                        ' False and the cursor reset after the Select still runs.
                        If CheckUserPermission(UserActivity.DisplayWindow, "BatchDeactivator", False, "") = False Then Exit Select

                        Dim frm As New frmBatchDeactivator

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")

                        frm.Show()
                        frm.Focus()
                        LoadForm = True

                    Case "BARCODEMANAGER"
                        Dim frm As New frmBarCode

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        ' Loadwindow gets fixed arguments, as in the group SMS case.
                        frm.loadwindow(2, 0, 0, "")
                        frm.Focus()
                        LoadForm = True

                    Case "UNICODE LANGUAGE EDITOR"


                        ' The language file creator needs the current language to be English;
                        ' otherwise the user is told and False is returned. This spaced name opens
                        ' the default frmMultiLanguage and loads "frmsettings".
                        ' UnicodeLanguageEditor, without spaces, opens a new instance and loads
                        ' nothing.
                        If DCSApp.Strlanguage <> "English" Then
                            MsgBox("Please Set language To English before Using Language file creator", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                            Exit Function
                        End If

                        frmMultiLanguage.Show()
                        frmMultiLanguage.LoadForm("frmsettings")
                        frmMultiLanguage.Focus()
                    Case "EXIT"
                        ' Closes the MDI parent form. EXIT skips the display-permission check, so
                        ' a user without that right can still leave.
                        frmMDIParent.Close()

                    Case "LOGOUT"
                        Dim frm As Form
                        ' Closes every MDI child except the one named frmExplorer. The logout is
                        ' then written to the user log and the login form is shown again. The
                        ' result stays False.
                        For Each frm In frmMDIParent.MdiChildren
                            If frm.Name = "frmExplorer" Then

                            Else
                                frm.Close()
                            End If


                        Next
                        writeuserlog(UserActivity.Loggedout, DCSApp.UserName, "", DCSApp.UserName + " has been logged out", 0, 0, DCSApp.UserName, 0, "LogOut")
                        frmlogin.Show()
                        frmlogin.Focus()


                    Case "BankReconciliation".ToUpper

                        Dim frm As New frmbankReconciliation
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        frm.Focus()
                        LoadForm = True

                    Case "INCOMEANDEXPENDITUREACCOUNT", "PROFITANDLOSSACCOUNT", "BALANCESHEET"


                        Dim frm As New frmAccountsDisplay

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        ' Financial statements run from the start of the financial year to the
                        ' application date. The to-date passes through dd/MMM/yyyy text before
                        ' assignment, so only its date part reaches the picker.
                        frm.dtpfrom.Value = DCSApp.FyStartDate
                        frm.dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                        ' The upper-cased name with spaces removed tells the form which statement
                        ' to build. The matching labels contain no spaces, so the string equals
                        ' the label. Example: "balancesheet" gives "BALANCESHEET".
                        frm.RefreshAccountingVoucher(FormName.ToString.ToUpper.Replace(" ", ""))
                        frm.Focus()
                        LoadForm = True


                    Case "TRIALBALANCE", "CASHFLOW", "FUNDFLOW", "RATIOANALYSIS", "NEGATIVELEDGER", "CASHBOOK", "DAYBOOK", "RECEIPTSPAYMENTSACCOUNT", "RECEIPTSPAYMENTSBANKCOLUMNAR"

                        Dim frm As New frmAccountsDisplay

                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        ' These day-level reports start and end on the application date, unlike
                        ' the statements above, which start at the financial year start.
                        frm.dtpfrom.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")
                        frm.dtpto.Value = Format(DCSApp.AppDate, "dd/MMM/yyyy")


                        frm.RefreshAccountingVoucher(FormName.ToString.ToUpper.Replace(" ", ""))
                        frm.Focus()
                        LoadForm = True
                    Case "VATREPORT"
                        ' The permission key "VAT Reports" differs from the window name.
                        If CheckUserPermission(UserActivity.DisplayWindow, "VAT Reports", False, "") = False Then Exit Function

                        Dim frm As New frmTaxReport


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        ' A DCSApp.CountryID of 5 selects BAHRAINVATREPORTGST; any other country
                        ' uses VATREPORTGST.
                        If DCSApp.CountryID = 5 Then
                            frm.BAHRAINVATREPORTGST()
                        Else
                            frm.VATREPORTGST()
                        End If
                        frm.Focus()
                        LoadForm = True

                    Case "GSTREPORT"
                        If CheckUserPermission(UserActivity.DisplayWindow, "GSTReport", False, "") = False Then Exit Function


                        Dim frm As New frmTaxReport


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        frm.GST1Return()

                        frm.Focus()
                        LoadForm = True

                    Case "ACTIVITY MONITOR", "ACTIVITYMONITOR"


                        Dim frm As New frmuserActivity


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        frm.Focus()
                        LoadForm = True

                    Case "ERPConnect".ToUpper
                        Dim frm As New frmErpConnect


                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()

                        frm.Focus()
                        LoadForm = True

                    Case Else

                End Select

            Else

                ' with the voucher type details find the form to be called.
                Dim sqlctrl As New sqlControl
                ' Only a non-negative index is used. Otherwise ParentVchTypeID keeps the value the
                ' caller passed, TouchWindow stays False and VchTypeName stays Nothing.
                Dim ix As Long = mytblVchtypelOCATE(VchtypeID, 0)


                If ix >= 0 Then
                    ' The parent ID read from the table replaces the caller's ParentVchTypeID. It
                    ' drives the session check, the permission key and the Select below.
                    ParentVchTypeID = Val(mytblVchtype.ParentID(ix))

                    ' Val turns the stored flag into a number, and zero or non-numeric text gives
                    ' False. Example: "1" gives True; "0" or "" gives False.
                    TouchWindow = IIf(Val(mytblVchtype.BlnTouchScreen(ix)) = 0, False, True)
                    VchTypeName = mytblVchtype.VchType(ix)

                End If
                ' Parent types 1 and 3 need an open counter session. If assignCounterstatus
                ' returns False, a notice is shown and False is returned before the permission
                ' check.
                If ParentVchTypeID = 1 Or ParentVchTypeID = 3 Then
                    'if couning there should be an open session
                    If Not assignCounterstatus() Then
                        NotifyIcon("COUNTERMANAGEMENT", "Please start a work session In Counter ", 5000)
                        Exit Function
                    End If
                End If
                ' Permission is keyed by parent type, not by voucher type, so all voucher types
                ' under one parent share one permission. Example: parent 2 checks "2Key".
                If CheckUserPermission(UserActivity.DisplayWindow, ParentVchTypeID & "Key", False, "") = False Then Exit Function

                ' Recorded only after the counter and permission checks pass, using the voucher
                ' type name and parent ID from the lookup.
                AddToRecentDocuments(VchtypeID, VchTypeName, ParentVchTypeID, EditMode, refID)

                Select Case ParentVchTypeID


                    Case 89
                        ' Counter Verification
                        frmMDIParent.Cursor = Cursors.AppStarting
                        System.Windows.Forms.Application.DoEvents()
                        Dim frm As New frmCounterMaster
                        DockChildForm(frm, "full")
                        ' The form stays hidden while SetWindow and LoadWindow prepare it, then is
                        ' made visible. The second LoadWindow argument is the Boolean refID <> 0
                        ' rather than the ID itself.
                        frm.Visible = False
                        frm.SetWindow(VchtypeID)
                        frm.Show()
                        frm.LoadWindow(EditMode, refID <> 0, VchtypeID, ParentVchTypeID, False, 1, 1, -1, False)
                        frm.Visible = True
                        frm.Focus()
                        frmMDIParent.Cursor = Cursors.Default
                        LoadForm = True
                    ' The cash counter receives refID itself and follows the same hidden-load
                    ' sequence.
                    Case 102
                        frmMDIParent.Cursor = Cursors.AppStarting
                        System.Windows.Forms.Application.DoEvents()
                        Dim frm As New frmCashCounter
                        DockChildForm(frm, "full")
                        frm.Visible = False
                        frm.SetWindow(VchtypeID)
                        frm.Show()
                        frm.LoadWindow(EditMode, refID, VchtypeID, ParentVchTypeID)
                        frm.Visible = True
                        frm.Focus()
                        frmMDIParent.Cursor = Cursors.Default
                        LoadForm = True

                    Case 40

                        frmMDIParent.Cursor = Cursors.AppStarting
                        System.Windows.Forms.Application.DoEvents()
                        ' This form gets no SetWindow call before loading.
                        Dim frm As New frmBoardRate

                        DockChildForm(frm, "full")
                        frm.Visible = False
                        frm.Show()
                        frm.LoadWindow(EditMode, refID, VchtypeID, ParentVchTypeID)
                        frm.Visible = True
                        frm.Focus()
                        LoadForm = True
                        frmMDIParent.Cursor = Cursors.Default
                    Case 88
                        ' Batch shifting and offers call LoadWindow before Show and leave the
                        ' cursor unchanged. Neither case sets the result to True.
                        Dim frm As New frmBatchShifting

                        DockChildForm(frm, "full")
                        frm.Visible = False
                        frm.SetWindow(VchtypeID)
                        frm.LoadWindow("BatchShifting", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                        frm.Show()
                        frm.Visible = True
                        frm.Focus()


                    Case 77
                        Dim frm As New frmOffers

                        DockChildForm(frm, "full")
                        frm.Visible = False
                        frm.SetWindow(VchtypeID)
                        frm.LoadWindow("Offers", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                        frm.Show()
                        frm.Visible = True
                        frm.Focus()

                    Case 16

                        ' Stock transfer needs DCSApp.BlnCostCentre; otherwise a message is shown
                        ' and the result stays False. The cursor reset after the If runs in both
                        ' outcomes.
                        If DCSApp.BlnCostCentre Then
                            frmMDIParent.Cursor = Cursors.AppStarting
                            System.Windows.Forms.Application.DoEvents()
                            Dim frm As New frmtransaction
                            DockChildForm(frm, "full")
                            frm.Visible = False
                            frm.SetWindow(VchtypeID)
                            frm.LoadWindow("Stocktransfer", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                            frm.Show()
                            frm.Visible = True
                            frm.Focus()
                        Else
                            MsgBox("Please Enable Cost Centre To Get Stock transfer")
                        End If
                        frmMDIParent.Cursor = Cursors.Default
                    Case 2, 5, 6, 1005

                        frmMDIParent.Cursor = Cursors.AppStarting
                        System.Windows.Forms.Application.DoEvents()
                        ' frmInwardtransaction serves both layouts. TouchWindow only changes the
                        ' window kind string, PurchaseWindow or SalesWindow.
                        If Not TouchWindow Then
                            Dim frm As New frmInwardtransaction
                            DockChildForm(frm, "full")
                            frm.Visible = False
                            frm.SetWindow(VchtypeID)
                            frm.LoadWindow("PurchaseWindow", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                            frm.Show()
                            frm.Visible = True
                            frm.Focus()
                            ' When a transaction is supplied, the form is used to import it.
                            ' .Result waits for ImportTransaction's task, which blocks the UI
                            ' thread until it completes. The returned text goes back through the
                            ' ByRef strImportResult, and the form is then closed.
                            If Not trans Is Nothing Then

                                System.Windows.Forms.Application.DoEvents()
                                Dim result = frm.ImportTransaction(trans, True).Result
                                System.Windows.Forms.Application.DoEvents()
                                strImportResult = result
                                frm.Close()
                            End If
                        Else
                            frmMDIParent.Cursor = Cursors.Default
                            frmMDIParent.Cursor = Cursors.AppStarting
                            System.Windows.Forms.Application.DoEvents()
                            Dim frm As New frmInwardtransaction
                            DockChildForm(frm, "full")
                            frm.Visible = False
                            frm.SetWindow(VchtypeID)
                            frm.LoadWindow("SalesWindow", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                            frm.Show()
                            frm.Visible = True
                            frm.Focus()
                            If Not trans Is Nothing Then

                                System.Windows.Forms.Application.DoEvents()
                                Dim result = frm.ImportTransaction(trans, True).Result
                                System.Windows.Forms.Application.DoEvents()
                                strImportResult = result
                                frm.Close()
                            End If
                        End If
                        frmMDIParent.Cursor = Cursors.Default
                        LoadForm = True
                    Case 1, 3, 4, 14, 15, 18, 90
                        frmMDIParent.Cursor = Cursors.AppStarting
                        System.Windows.Forms.Application.DoEvents()
                        If Not TouchWindow Then
                            Dim frm As New frmtransaction
                            DockChildForm(frm, "full")

                            ' For a new entry, the form is shown before SetWindow and LoadWindow
                            ' run. In edit mode it is first shown after loading.
                            If EditMode = False Then
                                frm.Show()
                            End If
                            frm.SetWindow(VchtypeID)
                            frm.LoadWindow("SalesWindow", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False)
                            ' With loadtomemoryOnly, the loaded form is hidden instead of shown,
                            ' so an import can run without it staying on screen. In new-entry mode
                            ' it was already shown once above.
                            If Not loadtomemoryOnly Then
                                frm.Show()
                                frm.Visible = True
                                frm.Focus()
                            Else
                                frm.Hide()
                            End If


                            If Not trans Is Nothing Then
                                System.Windows.Forms.Application.DoEvents()
                                Dim result = frm.ImportTransaction(trans, True).Result
                                System.Windows.Forms.Application.DoEvents()
                                strImportResult = result
                                frm.Close()
                            End If
                        Else
                            ' Touch entry uses frmTouchEntry. With BlnOpenIndividual, SetWindow
                            ' gets True and the form is not docked. Otherwise it is docked unless
                            ' loadtomemoryOnly is set, and SetWindow gets False.
                            Dim frm As New frmTouchEntry
                            If BlnOpenIndividual Then
                                frm.SetWindow(VchtypeID, True)
                            Else
                                If Not loadtomemoryOnly Then

                                    DockChildForm(frm, "full")
                                End If

                                frm.SetWindow(VchtypeID, False)
                            End If
                            ' The form is shown or hidden, and any import runs, only when
                            ' LoadWindow reports success. On failure the form is never shown, yet
                            ' the result is still set to True.
                            If frm.LoadWindow("SalesWindow", EditMode, refID, "", False, VchtypeID, ParentVchTypeID, 0, False) = True Then

                                If Not loadtomemoryOnly Then
                                    frm.Show()
                                    frm.Visible = True
                                    frm.Focus()
                                Else
                                    frm.Hide()
                                End If
                                If Not trans Is Nothing Then

                                    System.Windows.Forms.Application.DoEvents()
                                    Dim result = frm.ImportTransaction(trans, True).Result
                                    System.Windows.Forms.Application.DoEvents()
                                    strImportResult = result
                                    frm.Close()
                                End If
                            End If
                        End If
                        frmMDIParent.Cursor = Cursors.Default
                        LoadForm = True
                    Case 7, 8, 9, 10 'Receipt,Payment
                        ' Every voucher type here uses frmReceiptGST. Its fifth LoadWindow
                        ' argument is True and its eighth is -1, where the transaction forms pass
                        ' False and 0.
                        Dim frm As New frmReceiptGST
                        DockChildForm(frm, "")
                        frm.SetWindow(VchtypeID)
                        frm.LoadWindow("", EditMode, refID, "", True, VchtypeID, ParentVchTypeID, -1, False)
                        frm.Show()
                        frm.Focus()
                        LoadForm = True

                    Case 20, 41


                        ' Both parent types open frmRepacking with the same arguments as the
                        ' receipt form.
                        Dim frm As New frmRepacking
                        DockChildForm(frm, "full")

                        frm.SetWindow(VchtypeID)
                        frm.LoadWindow("", EditMode, refID, "", True, VchtypeID, ParentVchTypeID, -1, False)
                        frm.Show()
                        frm.Focus()
                        LoadForm = True
                    Case 1500
                        ' The e-way bill window opens only when the numeric DCSApp.ExVersion is no
                        ' greater than a number built from the product version. That number is its
                        ' first character, then "0", then the whole version with the dots removed,
                        ' read by Val. When the comparison fails, nothing opens and the result
                        ' stays False.
                        If Val(DCSApp.ExVersion) <= Val(Application.ProductVersion.Substring(0, 1) + "0" + Application.ProductVersion.Replace(".", "")) Then


                            Dim frm As New frmEwaybill

                            ' As in the EWAYBILL name case, the default instance is the one that
                            ' gets parented and shown.
                            frmEwaybill.MdiParent = frmMDIParent
                            DockChildForm(frmEwaybill, "full")


                            frmEwaybill.Show()
                            frmEwaybill.Focus()
                            LoadForm = True
                        Else

                        End If


                End Select
            End If


            ' Reached after either route unless a check used Exit Function. It restores any cursor
            ' that a voucher case changed.
            frmMDIParent.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any exception from a form's load or a launched process ends here. The cursor is
            ' restored and the message is shown. The function returns False unless the failing
            ' case had already set the result to True.
            frmMDIParent.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Function


End Module
