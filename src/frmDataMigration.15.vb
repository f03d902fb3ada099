' Copies distinct manufacturer names and distinct HSN code and tax class pairs from the
' Migratedata staging table into the manufacturer and HSN master tables. Each value is looked up
' by name or code, inserted with a new ID from GetMaxID when absent, and its ID is then written
' back onto the matching staging rows. Both routines share the cn connection, the pbSubMigration
' progress bar and the tgsAmendData toggle. When tgsAmendData is unchecked, master rows are
' deleted before rebuilding. A failure on one record is logged and the loop moves on, while a
' failure outside the loop is logged and shown in a message box.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    Private Async Function FnCrateManufacture() As Task
        Dim cmManufacture As New sqlControl
        Dim lngRefID As Long
        Dim strSQL As String
        Try
            Await AddLog("Fetching manufacturer details from temporary table")
            pbSubMigration.Value = 0
            ' Distinct names mean each manufacturer is resolved once, and a single update then
            ' tags all staging rows that carry that name.
            cmManufacture.Open("Select Distinct MNFName from Migratedata order by MNFName")
            If cmManufacture.RecordCount > 0 Then
                ' Progress runs 10 after the fetch, 20 after any delete, then one step per record;
                ' for example, 5 names give a Maximum of 35 and reach 25 before the final jump to
                ' 35.
                pbSubMigration.Maximum = cmManufacture.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(cmManufacture.RecordCount.ToString + " manufacturer details fetched from temporary table")
                Application.DoEvents()
                ' With clear-and-fill, every manufacturer row is removed first, so the lookup
                ' below finds nothing and every name is inserted again.
                If tgsAmendData.Checked = False Then
                    Await AddLog("Deleting existing manufacturer (clear and fill is enabled)")
                    pbSubMigration.Value = 20
                    Application.DoEvents()
                    cn.Execute("delete from tblManufacturer ")
                    ' cn reports failures through its Exception string rather than by throwing, so
                    ' each Execute is followed by this check.
                    If cn.Exception <> "" Then
                        Await AddLog(cn.Exception + " [" + cn.QueryString + "]", True)
                    End If
                End If
                While Not cmManufacture.eof
                    Try
                        ' Apostrophes are doubled so names such as O'Neil stay inside the SQL
                        ' literal; Val turns an empty or non-numeric lookup result into 0, which
                        ' leads to the insert branch.
                        lngRefID = Val(GetTableValue("tblManufacturer", "Mnfid", " Where mnfName='" & Replace(cmManufacture("MNFNAME"), "'", "''") & "'"))
                        If lngRefID <= 0 Then
                            lngRefID = GetMaxID("tblManufacturer", "Mnfid")
                            strSQL = "Insert Into tblManufacturer (mnfID,mnfName,DiscPer) values (" & lngRefID & ",'" & Replace(cmManufacture("MNFNAME"), "'", "''") & "',0)"
                            cn.Execute(strSQL)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" & Replace(cmManufacture("MNFNAME"), "'", "''") & "]", True)
                            End If
                        End If
                        ' Runs for existing and newly inserted manufacturers alike, so every
                        ' staging row receives its MNFID.
                        cn.Execute("Update migratedata set MNFID = " & lngRefID & " where MNFNAme = '" & cmManufacture("MNFName").Replace("'", "''") & "'")
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" & Replace(cmManufacture("MNFNAME"), "'", "''") & "]", True)
                        End If
                        Await AddLog("Manufacturer " & cmManufacture("MNFName") & " created")
                        ' The guard keeps Value within Maximum, because a ProgressBar throws when
                        ' Value is set above its Maximum.
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    Catch ex As Exception
                        AddLog("Manufacturer " & cmManufacture("MNFName") & " creation failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    End Try
                    cmManufacture.MoveNext()
                End While
            End If
            Await AddLog("Manufacturer migration completed")
            ' Also reached when no records were fetched, leaving the bar full.
            pbSubMigration.Value = pbSubMigration.Maximum
            Application.DoEvents()
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    Private Async Function FnCrateHSNCODE() As Task
        Dim cmHsn As New sqlControl
        Dim lngRefID As Long
        Dim strSQL As String
        Dim strUniqueCode As String
        Dim lngTaxClassID As Long
        Try
            Await AddLog("Fetching hsn details from temporary table")
            pbSubMigration.Value = 0
            ' Distinct over the pair means one HSN code with two tax classes yields two records
            ' here.
            cmHsn.Open("Select Distinct HSNCODE ,TaxClassID  from Migratedata")
            If cmHsn.RecordCount > 0 Then
                pbSubMigration.Maximum = cmHsn.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(cmHsn.RecordCount.ToString + " hsn details fetched from temporary table")
                Application.DoEvents()
                If tgsAmendData.Checked = False Then
                    Await AddLog("Deleting existing hsn codes(clear and fill is enabled)")
                    pbSubMigration.Value = 20
                    Application.DoEvents()
                    ' Only HSN codes that no tblLedger row references are deleted, so referenced
                    ' codes survive and are found again by the lookup below.
                    cn.Execute("delete from TblHSNCODE where hsnid nOT IN (sELECT HSNID FROM TBLLEDGER)")
                    If cn.Exception <> "" Then
                        Await AddLog(cn.Exception + " [" + cn.QueryString + "]", True)
                    End If
                End If
                While Not cmHsn.eof
                    Try
                        ' CLng throws on a null or non-numeric tax class, and the per-record catch
                        ' then skips that pair.
                        lngTaxClassID = CLng(cmHsn("TaxClassId"))
                        ' The lookup matches on HsnCode alone, so a second tax class for an
                        ' existing code takes the HSNID already stored instead of inserting a new
                        ' row.
                        lngRefID = Val(GetTableValue("tblHsnCode", "HSNID", " Where HsnCode='" & Replace(cmHsn("HSNCODE"), "'", "''") & "'"))

                        If lngRefID <= 0 Then
                            lngRefID = GetMaxID("TblHSNCODE", "HSNID")
                            ' The unique code joins the code and the tax class with a space; code
                            ' 1001 with tax class 3 gives "1001 3". The description repeats the
                            ' code, and StockOrService is fixed to GOODS.
                            strUniqueCode = cmHsn("HSNCODE") & " " & cmHsn("taxclassid")
                            strSQL = "Insert Into tblHsnCode (HSNID,HsnCode,HsnDecription,TaxClassID,HSNCodeUnique,StockOrService)" & " values (" & lngRefID & ",'" & Replace(cmHsn("HSNCODE"), "'", "''") & "','" & Replace(cmHsn("HSNCODE"), "'", "''") & "'," & lngTaxClassID & ",'" & Replace(strUniqueCode, "'", "''") & "','GOODS')"
                            cn.Execute(strSQL)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" & Replace(cmHsn("HSNCODE"), "'", "''") & "]", True)
                            End If
                        End If
                        ' Filtering on both code and tax class tags only the staging rows of this
                        ' pair.
                        cn.Execute("Update migratedata set HSNID = " & lngRefID & " where HSNCODE = '" & Replace(cmHsn("HSNCODE"), "'", "''") & "'  and  TaxClassID = " & lngTaxClassID)
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" & Replace(cmHsn("HSNCODE"), "'", "''") & "]", True)
                        End If
                        Await AddLog("HSN " & cmHsn("HSNCODE") & " created")
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    Catch ex As Exception
                        AddLog("HSN " & cmHsn("HSNCODE") & " creation failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    End Try
                    cmHsn.MoveNext()
                End While
            End If
            Await AddLog("HSN migration completed")
            pbSubMigration.Value = pbSubMigration.Maximum
            Application.DoEvents()
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
End Class
