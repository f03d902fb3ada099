' Both methods turn the distinct Unit or Category values in the Migratedata staging table into
' rows of tblUnit or tblCategories, then write each resulting ID back onto the matching staging
' rows. The distinct list is read through a local sqlControl, while deletes, inserts and updates
' go through the shared cn connection. After each cn.Execute, cn.Exception is checked and any
' error is logged rather than thrown. Each method resets pbSubMigration and advances it once per
' distinct value, so they are meant to run one at a time. A failure on one value is logged and the
' loop goes on; a failure outside the loop is logged and also shown in a message box.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    Private Async Function FnCrateUnit() As Task
        Dim cnMaster As New sqlControl
        Try
            Await AddLog("Fetching Unit list from temporary table", False)
            pbSubMigration.Value = 0
            cnMaster.Open("Select Distinct Unit from Migratedata Order by Unit")
            If cnMaster.RecordCount > 0 Then
                ' The extra 30 leaves room for the fixed steps of 10 and 20 before the per-row
                ' increments. For example, 5 units give a Maximum of 35, and the bar ends the loop
                ' at 25 (or 15 with amend on) before being filled to 35.
                pbSubMigration.Maximum = cnMaster.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(cnMaster.RecordCount.ToString + " Unit fetched from temporary table", False)
                Windows.Forms.Application.DoEvents()
                ' With amend off, every existing unit is deleted first, so each distinct name gets
                ' a fresh ID. With amend on, existing rows are kept and reused when the name
                ' matches.
                If tgsAmendData.Checked = False Then
                    Await AddLog("Deleting existing Unit (clear and fill is enabled)", False)
                    pbSubMigration.Value = 20
                    Windows.Forms.Application.DoEvents()
                    cn.Execute("delete from tblUnit ")
                    If cn.Exception <> "" Then
                        Await AddLog(cn.Exception + " [" + cn.QueryString + "]", True)
                    End If
                End If
                Do While Not cnMaster.eof
                    Try
                        ' Matches on the exact unit name, with quotes doubled so names containing
                        ' apostrophes still form a valid SQL literal. Val turns an empty or
                        ' non-numeric lookup result into 0, which sends the name to the insert
                        ' branch.
                        Dim UnitID As Long = Val(GetTableValue("tblUnit", "UnitID", " Where UnitName='" & Replace(cnMaster!Unit, "'", "''") & "'"))
                        If UnitID <= 0 Then
                            UnitID = GetMaxID("tblUnit", "UnitID", "", "")
                            ' The new unit is its own default unit with conversion 1, has blank
                            ' alternate units, and counts as a single unit level.
                            Dim Q1 As String = "Insert Into tblUnit(UnitID,UnitName,DefaultUnitName,DefaultUnitConv,AlterUnitName,AlterUnitConv,Alter2UnitName,Alter2UnitConv,NoOfUnit) values  (" & UnitID & ",'" & Replace(cnMaster!Unit, "'", "''") & "','" & Replace(cnMaster!Unit, "'", "''") & "',1,'',0,'',1,1)"
                            cn.Execute(Q1)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" + Replace(cnMaster!Unit, "'", "''") + "]", True)
                            End If
                        End If
                        ' Runs whether the ID was found or just inserted, so every staging row
                        ' with this unit name is stamped with the same UnitID.
                        cn.Execute("Update migratedata set UnitID = " & UnitID & " where Unit  = '" & Replace(cnMaster!unit, "'", "''") & "'")
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" + Replace(cnMaster!Unit, "'", "''") + "]", True)
                        End If
                        Await AddLog("Unit " + cnMaster!Unit + " inserted", False)
                        ' Stepping past Maximum would make the ProgressBar throw, so the increment
                        ' is skipped once the bar is full.
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then
                            pbSubMigration.Value = pbSubMigration.Value + 1
                        End If
                        Windows.Forms.Application.DoEvents()
                    Catch ex As Exception
                        ' Still advances the bar, and control falls through to MoveNext, so one
                        ' bad unit does not stop the rest.
                        AddLog("Unit " + cnMaster!Unit + " insertion failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then
                            pbSubMigration.Value = pbSubMigration.Value + 1
                        End If
                        Windows.Forms.Application.DoEvents()
                    End Try
                    cnMaster.MoveNext()
                Loop
            End If
            Await AddLog("Unit migration completed", False)
            ' Fills the bar however many units succeeded. If there were no records, Maximum was
            ' never raised and the bar simply reaches its previous maximum.
            pbSubMigration.Value = pbSubMigration.Maximum
            Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            ' Catches failures outside the per-row loop, such as the initial Open, and reports
            ' them both in the log and to the user.
            AddLog(ex.Message, True)
            Windows.Forms.MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    Private Async Function FnCrateCategory() As Task
        Dim cnMaster As New sqlControl
        Try
            Await AddLog("Fetching catgory list from temporary table", False)
            pbSubMigration.Value = 0
            cnMaster.Open("Select Distinct Category from Migratedata Order by Category")
            If cnMaster.RecordCount > 0 Then
                ' Uses the same progress scheme as the unit method: an offset of 30 plus one step
                ' per distinct category.
                pbSubMigration.Maximum = cnMaster.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(cnMaster.RecordCount.ToString + " catgory fetched from temporary table", False)
                Windows.Forms.Application.DoEvents()
                If tgsAmendData.Checked = False Then
                    Await AddLog("Deleting existing categories (clear and fill is enabled)", False)
                    pbSubMigration.Value = 20
                    Windows.Forms.Application.DoEvents()
                    cn.Execute("delete from tblcategories ")
                    If cn.Exception <> "" Then
                        Await AddLog(cn.Exception + " [" + cn.QueryString + "]", True)
                    End If
                End If
                Do While Not cnMaster.eof
                    Try
                        ' An existing category is reused by exact name. A lookup result that is
                        ' missing or not numeric becomes 0 and leads to an insert.
                        Dim CategoryID As Long = Val(GetTableValue("tblCategories", "CategoryID", " Where Category='" & Replace(cnMaster!Category, "'", "''") & "'"))
                        If CategoryID <= 0 Then
                            CategoryID = GetMaxID("tblCategories", "CategoryID", "", "")
                            ' New categories start with a discount percentage of 0.
                            Dim Q1 As String = "Insert Into tblCategories (CategoryID,Category,CatDiscPer) values (" & CategoryID & ",'" & Replace(cnMaster!Category, "'", "''") & "',0)"
                            cn.Execute(Q1)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" + Replace(cnMaster!Category, "'", "''") + "]", True)
                            End If
                        End If
                        ' Stamps the found or new CategoryID on every staging row that shares this
                        ' category name, for use by later migration steps.
                        cn.Execute("Update migratedata set CategoryId = " & CategoryID & " where Category = '" & Replace(cnMaster!Category, "'", "''") & "'")
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" + Replace(cnMaster!Category, "'", "''") + "]", True)
                        End If
                        Await AddLog("Category " + cnMaster!category + " inserted", False)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then
                            pbSubMigration.Value = pbSubMigration.Value + 1
                        End If
                        Windows.Forms.Application.DoEvents()
                    Catch ex As Exception
                        ' Logs the failed category, then still advances the bar and moves on to
                        ' the next record.
                        AddLog("Category " + cnMaster!category + " insertion failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then
                            pbSubMigration.Value = pbSubMigration.Value + 1
                        End If
                        Windows.Forms.Application.DoEvents()
                    End Try

                    cnMaster.MoveNext()
                Loop
            End If
            Await AddLog("Category migration completed", False)
            ' Completes the bar for this stage so the next stage starts from a visibly finished
            ' state.
            pbSubMigration.Value = pbSubMigration.Maximum
            Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            AddLog(ex.Message, True)
            Windows.Forms.MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
End Class
