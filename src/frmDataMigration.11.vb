' Runs a data migration into the current company when the migrate button is clicked. The path
' depends on the migration type held in mMigrationType and on whether ledgers or items are being
' brought in. For most types it first asks for confirmation and clears existing data unless the
' amend toggle is on. It then calls a fixed sequence of creation routines, reporting each step
' through AddLog, a status label and a progress bar, and reloads the migrated ledger or item table
' into dgvMigrationTable through loadcontrol. A final log line, message box and user-log entry
' close the run, and any exception is caught and shown instead.
Imports System.ComponentModel
Imports BarcodeFree
Imports System.IO.Compression
Imports System.Data.OleDb
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the migrate button. It is Async only so that AddLog can be awaited between steps.
    ''' The creation routines themselves are called synchronously on the UI thread, so the form
    ''' stays busy until each one returns. Control reaches the shared completion block at the end
    ''' unless the user declines the clear confirmation, which leaves through Exit Sub, or an
    ''' exception jumps to the Catch.
    ''' </summary>
    Private Async Sub btnMigrate_Click(sender As Object, e As EventArgs) Handles btnMigrate.Click
        Try
            ' The migration type is read once into a local, so every branch below works from the
            ' same value even if the field changes while awaits yield to the message loop. Each
            ' Case label must match the stored string exactly.
            Dim migrationType = mMigrationType
            Select Case migrationType
                Case "ExcelMigration" 'Excel
                    ' Progress is reset to a 0 to 100 scale. Every later step assigns an absolute
                    ' value rather than adding to it, so the bar position reflects which step last
                    ' finished.
                    pbMigrate.Value = 0
                    pbMigrate.Maximum = 100
                    Dim yesno As MsgBoxResult
                    ' Confirmation is asked only in clear-and-fill mode, when the amend toggle is
                    ' off. Answering No sets the bar to 100 and exits before anything is cleared
                    ' or created. Because this is Exit Sub, the completion log, message box and
                    ' user-log entry at the end of the method are skipped as well.
                    If Not tgsAmendData.Checked Then
                        yesno = MsgBox("All masters and transactions will be cleared from the company. Are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                        If yesno = MsgBoxResult.No Then
                            pbMigrate.Value = 100
                            MsgBox("You can change the option from the bottom left of the window and try again.")
                            Exit Sub
                        End If
                    End If
                    ' In clear-and-fill mode, fnClearTransation is called before any master is
                    ' created, once at 10 percent and once at 20 percent. In amend mode this block
                    ' is skipped and new records are added alongside the existing data.
                    If tgsAmendData.Checked = False Then
                        pbMigrate.Value = 10
                        Await AddLog("As clear and fill data enabled, we are clearing all masters and transactions in the company.")
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                        pbMigrate.Value = 20
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                    End If
                    ' The grid's bindings and rows are emptied before migrating, so the grid shows
                    ' nothing until loadcontrol refills it from the database after the creation
                    ' steps.
                    dgvMigrationTable.DataBindings.Clear()
                    dgvMigrationTable.Rows.Clear()
                    pbMigrate.Value = 20

                    ' The ledger path is taken when either the combo box text or
                    ' DCSApp.ExcelSeltype is "Ledger". VB's Or evaluates both sides. If neither
                    ' value is "Ledger" nor "Item", no migration step runs and the grid stays
                    ' empty, yet the completion block below still reports success.
                    If ComboBoxDCS1.SelectedText = "Ledger" Or DCSApp.ExcelSeltype = "Ledger" Then
                        ' The ledger path is a single creation step, so the bar jumps straight to
                        ' 99 and then to 100 once fnCreateLedgerMaster returns.
                        pbMigrate.Value = 99
                        Await AddLog("ledger Master migrating.")
                        lblMigrateStatus.Text = "ledger Master migrating."
                        ' DoEvents lets the new status text and progress value repaint before the
                        ' next synchronous call blocks the UI thread. The same pattern before and
                        ' after each step below keeps the label and bar current.
                        Application.DoEvents()
                        fnCreateLedgerMaster()
                        pbMigrate.Value = 100
                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        ' The grid is refilled from tblLedger ordered by LName, so the user sees
                        ' the resulting ledger table rather than only the rows just migrated.
                        Call loadcontrol(dgvMigrationTable, "Select * from tblLedger order by LName", False, False, True, False)
                    ElseIf ComboBoxDCS1.SelectedText = "Item" Or DCSApp.ExcelSeltype = "Item" Then

                        ' The item path runs eight routines in a fixed order: cost centre, unit,
                        ' category, tax class, manufacturer, HSN code, item master, batch. The bar
                        ' moves through 25, 30, 30, 40, 50, 60, 70 and 100. The category step
                        ' leaves it at 30, so the bar does not move between unit and tax class.
                        Await AddLog("Cost centre migrating.")
                        lblMigrateStatus.Text = "Cost centre migrating"
                        Application.DoEvents()
                        Call FnCreateCostCentre()
                        Application.DoEvents()
                        pbMigrate.Value = 25

                        Await AddLog("Unit migrating.")
                        lblMigrateStatus.Text = "Unit migrating"
                        Application.DoEvents()
                        Call FnCrateUnit()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Category migrating.")
                        lblMigrateStatus.Text = "Category migrating"
                        Application.DoEvents()
                        Call FnCrateCategory()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Taxclass migrating.")
                        lblMigrateStatus.Text = "Taxclass migrating."
                        Application.DoEvents()
                        Call FnCrateTaxClassID()
                        Application.DoEvents()
                        pbMigrate.Value = 40

                        Await AddLog("Manufacturer migrating.")
                        lblMigrateStatus.Text = "Manufacturer migrating."
                        Application.DoEvents()
                        Call FnCrateManufacture()
                        Application.DoEvents()
                        pbMigrate.Value = 50

                        Await AddLog("HSNCODE migrating.")
                        lblMigrateStatus.Text = "HSNCODE migrating."
                        Application.DoEvents()
                        Call FnCrateHSNCODE()
                        Application.DoEvents()
                        pbMigrate.Value = 60

                        Await AddLog("Item Master migrating.")
                        lblMigrateStatus.Text = "Item Master migrating."
                        Application.DoEvents()
                        ' In the Excel case the item master is built by fnCreateItemMasterPro and
                        ' the batches by FnCreateBatch. The other cases use fnCreateItemMaster
                        ' with their own batch routines, so a change to item creation has to be
                        ' made in each routine that a case calls.
                        Call fnCreateItemMasterPro()
                        Application.DoEvents()
                        pbMigrate.Value = 70

                        Await AddLog("Batchcode migrating.")
                        lblMigrateStatus.Text = "Batchcode migrating."
                        Application.DoEvents()
                        Call FnCreateBatch()
                        Application.DoEvents()
                        pbMigrate.Value = 100

                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        ' The refill reads all of tblitemmaster ordered by itemcode, matching the
                        ' ledger path's reload of tblLedger.
                        Call loadcontrol(dgvMigrationTable, "Select * from tblitemmaster order by itemcode", False, False, True, False)
                    End If
                    ' Columns are sized to their contents after the reload. The status label is
                    ' then set to completed, ahead of the shared completion message below.
                    dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    lblMigrateStatus.Text = "Migration completed"
                ' Both version strings share one flow, which follows the Excel case with three
                ' differences. The ledger test reads only DCSApp.ExcelSeltype. The item path uses
                ' fnCreateItemMaster and FnCreateBatchERP. The status label is not set to
                ' completed at the end.
                Case "IBIZ ERP 2.7", "IBIZ ERP 4.5" 'ERP
                    pbMigrate.Value = 0
                    pbMigrate.Maximum = 100
                    Dim yesno As MsgBoxResult
                    If Not tgsAmendData.Checked Then

                        yesno = MsgBox("All masters and transactions will be cleared from the company. Are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                        If yesno = MsgBoxResult.No Then
                            pbMigrate.Value = 100
                            MsgBox("You can change the option from the bottom left of the window and try again.")
                            Exit Sub
                        End If
                    End If
                    If tgsAmendData.Checked = False Then
                        pbMigrate.Value = 10
                        Await AddLog("As clear and fill data enabled, we are clearing all masters and transactions in the company.")
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                        pbMigrate.Value = 20
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                    End If
                    dgvMigrationTable.DataBindings.Clear()
                    dgvMigrationTable.Rows.Clear()
                    pbMigrate.Value = 20

                    ' Both sides of this Or compare the same value, so only DCSApp.ExcelSeltype
                    ' decides the ledger path here. The combo box text is consulted only by the
                    ' Item test that follows.
                    If DCSApp.ExcelSeltype = "Ledger" Or DCSApp.ExcelSeltype = "Ledger" Then
                        pbMigrate.Value = 99
                        Await AddLog("ledger Master migrating.")
                        lblMigrateStatus.Text = "ledger Master migrating."
                        Application.DoEvents()
                        fnCreateLedgerMaster()
                        pbMigrate.Value = 100
                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblLedger order by LName", False, False, True, False)
                    ElseIf ComboBoxDCS1.SelectedText = "Item" Or DCSApp.ExcelSeltype = "Item" Then

                        Await AddLog("Cost centre migrating.")
                        lblMigrateStatus.Text = "Cost centre migrating"
                        Application.DoEvents()
                        Call FnCreateCostCentre()
                        Application.DoEvents()
                        pbMigrate.Value = 25

                        Await AddLog("Unit migrating.")
                        lblMigrateStatus.Text = "Unit migrating"
                        Application.DoEvents()
                        Call FnCrateUnit()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Category migrating.")
                        lblMigrateStatus.Text = "Category migrating"
                        Application.DoEvents()
                        Call FnCrateCategory()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Taxclass migrating.")
                        lblMigrateStatus.Text = "Taxclass migrating."
                        Application.DoEvents()
                        Call FnCrateTaxClassID()
                        Application.DoEvents()
                        pbMigrate.Value = 40

                        Await AddLog("Manufacturer migrating.")
                        lblMigrateStatus.Text = "Manufacturer migrating."
                        Application.DoEvents()
                        Call FnCrateManufacture()
                        Application.DoEvents()
                        pbMigrate.Value = 50

                        Await AddLog("HSNCODE migrating.")
                        lblMigrateStatus.Text = "HSNCODE migrating."
                        Application.DoEvents()
                        Call FnCrateHSNCODE()
                        Application.DoEvents()
                        pbMigrate.Value = 60

                        Await AddLog("Item Master migrating.")
                        lblMigrateStatus.Text = "Item Master migrating."
                        Application.DoEvents()
                        ' Here fnCreateItemMaster is used, unlike the Excel case, and the batch
                        ' step that follows is FnCreateBatchERP.
                        Call fnCreateItemMaster()
                        Application.DoEvents()
                        pbMigrate.Value = 70

                        Await AddLog("Batchcode migrating.")
                        lblMigrateStatus.Text = "Batchcode migrating."
                        Application.DoEvents()
                        Call FnCreateBatchERP()
                        Application.DoEvents()
                        pbMigrate.Value = 100

                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblitemmaster order by itemcode", False, False, True, False)
                    End If
                    ' After autosizing, this case ends without updating the status label, so the
                    ' label keeps the last step text, such as "Filling migrated data.", until the
                    ' completion message appears.
                    dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                ' Runs the same steps as the preceding case, including fnCreateItemMaster and
                ' FnCreateBatchERP. The only addition is that it sets the status label to
                ' completed at the end.
                Case "IBIZ STD 5.4" 'std.
                    pbMigrate.Value = 0
                    pbMigrate.Maximum = 100
                    Dim yesno As MsgBoxResult
                    If Not tgsAmendData.Checked Then

                        yesno = MsgBox("All masters and transactions will be cleared from the company. Are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                        If yesno = MsgBoxResult.No Then
                            pbMigrate.Value = 100
                            MsgBox("You can change the option from the bottom left of the window and try again.")
                            Exit Sub
                        End If
                    End If
                    If tgsAmendData.Checked = False Then
                        pbMigrate.Value = 10
                        Await AddLog("As clear and fill data enabled, we are clearing all masters and transactions in the company.")
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                        pbMigrate.Value = 20
                        lblMigrateStatus.Text = "Clearing Data"
                        fnClearTransation()
                    End If
                    dgvMigrationTable.DataBindings.Clear()
                    dgvMigrationTable.Rows.Clear()
                    pbMigrate.Value = 20

                    ' As in the preceding case, only DCSApp.ExcelSeltype selects the ledger path.
                    If DCSApp.ExcelSeltype = "Ledger" Or DCSApp.ExcelSeltype = "Ledger" Then
                        pbMigrate.Value = 99
                        Await AddLog("ledger Master migrating.")
                        lblMigrateStatus.Text = "ledger Master migrating."
                        Application.DoEvents()
                        fnCreateLedgerMaster()
                        pbMigrate.Value = 100
                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblLedger order by LName", False, False, True, False)
                    ElseIf ComboBoxDCS1.SelectedText = "Item" Or DCSApp.ExcelSeltype = "Item" Then

                        Await AddLog("Cost centre migrating.")
                        lblMigrateStatus.Text = "Cost centre migrating"
                        Application.DoEvents()
                        Call FnCreateCostCentre()
                        Application.DoEvents()
                        pbMigrate.Value = 25

                        Await AddLog("Unit migrating.")
                        lblMigrateStatus.Text = "Unit migrating"
                        Application.DoEvents()
                        Call FnCrateUnit()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Category migrating.")
                        lblMigrateStatus.Text = "Category migrating"
                        Application.DoEvents()
                        Call FnCrateCategory()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Taxclass migrating.")
                        lblMigrateStatus.Text = "Taxclass migrating."
                        Application.DoEvents()
                        Call FnCrateTaxClassID()
                        Application.DoEvents()
                        pbMigrate.Value = 40

                        Await AddLog("Manufacturer migrating.")
                        lblMigrateStatus.Text = "Manufacturer migrating."
                        Application.DoEvents()
                        Call FnCrateManufacture()
                        Application.DoEvents()
                        pbMigrate.Value = 50

                        Await AddLog("HSNCODE migrating.")
                        lblMigrateStatus.Text = "HSNCODE migrating."
                        Application.DoEvents()
                        Call FnCrateHSNCODE()
                        Application.DoEvents()
                        pbMigrate.Value = 60

                        Await AddLog("Item Master migrating.")
                        lblMigrateStatus.Text = "Item Master migrating."
                        Application.DoEvents()
                        Call fnCreateItemMaster()
                        Application.DoEvents()
                        pbMigrate.Value = 70

                        Await AddLog("Batchcode migrating.")
                        lblMigrateStatus.Text = "Batchcode migrating."
                        Application.DoEvents()
                        Call FnCreateBatchERP()
                        Application.DoEvents()
                        pbMigrate.Value = 100

                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblitemmaster order by itemcode", False, False, True, False)
                    End If
                    dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    lblMigrateStatus.Text = "Migration completed"
                ' This case asks for no confirmation, clears no data and does not reset the
                ' progress bar or empty the grid. Existing records stay in place and the bar
                ' starts from whatever value the last run left. Any value other than "Item" in
                ' both sources falls to the ledger path in the Else.
                Case "IBIZ PRO" 'pro
                    If ComboBoxDCS1.SelectedText = "Item" Or DCSApp.ExcelSeltype = "Item" Then


                        Await AddLog("Cost centre migrating.")
                        lblMigrateStatus.Text = "Cost centre migrating"
                        Application.DoEvents()
                        Call FnCreateCostCentre()
                        Application.DoEvents()
                        pbMigrate.Value = 25

                        Await AddLog("Unit migrating.")
                        lblMigrateStatus.Text = "Unit migrating"
                        Application.DoEvents()
                        Call FnCrateUnit()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Category migrating.")
                        lblMigrateStatus.Text = "Category migrating"
                        Application.DoEvents()
                        Call FnCrateCategory()
                        Application.DoEvents()
                        pbMigrate.Value = 30

                        Await AddLog("Taxclass migrating.")
                        lblMigrateStatus.Text = "Taxclass migrating."
                        Application.DoEvents()
                        ' The tax class, HSN code and batch steps in this case use the routines
                        ' ending in Pro. Cost centre, unit, category, manufacturer and item master
                        ' share the routines used by the other cases.
                        Call FnCrateTaxClassIDPro()
                        Application.DoEvents()
                        pbMigrate.Value = 40

                        Await AddLog("Manufacturer migrating.")
                        lblMigrateStatus.Text = "Manufacturer migrating."
                        Application.DoEvents()
                        Call FnCrateManufacture()
                        Application.DoEvents()
                        pbMigrate.Value = 50

                        Await AddLog("HSNCODE migrating.")
                        lblMigrateStatus.Text = "HSNCODE migrating."
                        Application.DoEvents()
                        Call FnCrateHSNCODEpro()
                        Application.DoEvents()
                        pbMigrate.Value = 60

                        Await AddLog("Item Master migrating.")
                        lblMigrateStatus.Text = "Item Master migrating."
                        Application.DoEvents()
                        Call fnCreateItemMaster()
                        Application.DoEvents()
                        pbMigrate.Value = 70

                        Await AddLog("Batchcode migrating.")
                        lblMigrateStatus.Text = "Batchcode migrating."
                        Application.DoEvents()
                        ' FnCreateBatchPro is the batch routine for this case. Like the others it
                        ' is reached only after the item master step has returned.
                        Call FnCreateBatchPro()
                        Application.DoEvents()
                        pbMigrate.Value = 100

                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblitemmaster order by itemcode", False, False, True, False)
                    Else
                        pbMigrate.Value = 99
                        Await AddLog("ledger Master migrating.")
                        lblMigrateStatus.Text = "ledger Master migrating."
                        Application.DoEvents()
                        fnCreateLedgerMasterPro()
                        pbMigrate.Value = 100
                        Await AddLog("Filling migrated data.")
                        lblMigrateStatus.Text = "Filling migrated data."
                        Application.DoEvents()
                        Call loadcontrol(dgvMigrationTable, "Select * from tblLedger order by LName", False, False, True, False)
                        ' Autosizing happens only in this ledger branch of the case, so after an
                        ' item migration here the grid keeps its previous column sizing mode.
                        dgvMigrationTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    End If
                Case "IBIZ STD 5.4 Dubai" 'std.
                    ' The whole process for this type is handed to MigrateFromTempTable54Dubai. No
                    ' confirmation, clearing, progress or grid handling happens in this method for
                    ' it, and the call is not awaited.
                    MigrateFromTempTable54Dubai()
                Case Else
                    ' An unrecognised type shows an error and logs it. There is no Exit Sub, so
                    ' control still falls through to the completion log, message box and user-log
                    ' entry after the Select.
                    MsgBox("Please select a valid migration type.", vbCritical)
                    Await AddLog("Chose Invalid Migreation Type")
            End Select
            ' This is reached by every case that did not exit early, so the completion message is
            ' shown whether a ledger, item or delegated migration ran, or whether none did.
            Await AddLog("Migration Completed.")
            MessageBox.Show("Migration Completed.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' One user-log entry is written per completed click, with fixed module and description
            ' text and zero numeric arguments, regardless of which type or path ran.
            writeuserlog(UserActivity.new_Entry, "DataMigration", "", "Migrated All Data", 0, 0, "DATAMIGRATION", 0, "DATAMIGRATION")
        Catch ex As Exception
            ' Any exception from a clearing, creation or reload step lands here. Steps already
            ' finished are not undone by this handler, and the progress bar and status label keep
            ' the values of the last step that ran. AddLog's second argument is passed as True
            ' only on this error path.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


End Class
