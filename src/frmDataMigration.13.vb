' Builds tax classes for a data migration from the distinct tax-rate combinations in the
' Migratedata staging table, then writes each class ID back onto the matching staging rows. When
' tgsAmendData is unchecked, existing tax classes are cleared first; in the VAT branch tblTaxClass
' is also dropped and recreated, along with unreferenced HSN rows being removed. Each combination
' gets a name built by joining its rate values, and is inserted with an ID from GetMaxID when
' needed. Progress goes to pbSubMigration and messages go to AddLog, with Application.DoEvents
' letting the form repaint during the loop.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns no value; an exception not handled by the per-row handlers is logged and shown in a
    ''' message box, so the returned Task still completes normally.
    ''' </summary>
    Private Async Function FnCrateTaxClassID() As Task

        Dim rs As New sqlControl
        Dim TaxName As String
        Dim TaxClassID As Long
        Dim sqlstring As String
        Try
            Await AddLog("Fetching tax class details from temporary table")
            pbSubMigration.Value = 0
            ' The three GST columns are part of the Distinct, so one VAT, cess and inclusive
            ' combination can come back on several rows if its GST rates differ.
            rs.Open("Select Distinct Vat,CessPer, RateInclusive,RateInclusivePurchase,CGSTTAXPER,SGSTTAXPER,IGSTTAXPER from Migratedata")
            If rs.RecordCount > 0 Then
                ' The bar reserves 30 steps around one step per row: with 5 rows the Maximum is
                ' 35, the value starts at 10, moves to 20 after clearing, rises by one per row to
                ' 25, and is set to 35 at the end.
                pbSubMigration.Maximum = rs.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(rs.RecordCount.ToString + " tax class details fetched from temporary table", False)
                Application.DoEvents()
                ' Unchecked means clear and fill; checked keeps existing classes so the name
                ' lookup below can reuse their IDs.
                If tgsAmendData.Checked = False Then
                    Await AddLog("Deleting existing tax class (clear and fill is enabled)")
                    pbSubMigration.Value = 20
                    Application.DoEvents()
                    ' HSN detail and code rows still referenced from tblLedger are kept; only the
                    ' unreferenced ones are deleted before the tax classes go.
                    cn.Execute("delete from tblHSNCodeDetail where hsnid nOT IN (sELECT HSNID FROM TBLLEDGER)")
                    cn.Execute("delete from TblHSNCODE where hsnid nOT IN (sELECT HSNID FROM TBLLEDGER)")
                    cn.Execute("delete from tblTaxClass ")
                    cn.Execute("drop table tblTaxClass")
                    ' The recreated table makes TaxClassID the primary key and also unique, and
                    ' makes TaxName unique, so two classes cannot share a name.
                    cn.Execute("CREATE TABLE [dbo].[tblTaxClass](" & vbNewLine &
                       "	[TaxClassID] [numeric](18, 0) NOT NULL," & vbNewLine &
                       "	[TaxName] [varchar](50) NOT NULL," & vbNewLine &
                       "	[RateInclusive] [numeric](18, 0) NULL," & vbNewLine &
                       "	[RateInclusivePurchase] [numeric](18, 0) NULL," & vbNewLine &
                       "	[blnCessOnTax] [numeric](18, 0) NULL," & vbNewLine &
                       "	[ActiveStatus] [numeric](18, 0) NULL," & vbNewLine &
                       "	[CompCessQty] [float] NULL," & vbNewLine &
                       "	[CGSTTaxPer] [float] NULL," & vbNewLine &
                       "	[SGSTTaxPer] [float] NULL," & vbNewLine &
                       "	[IGSTTaxPer] [float] NULL," & vbNewLine &
                       "	[CessPer] [float] NULL," & vbNewLine &
                       "	[VAT] [float] NULL," & vbNewLine &
                       "	[SystemName] [varchar](50) NULL," & vbNewLine &
                       "	[UserID] [numeric](18, 0) NULL," & vbNewLine &
                       "	[LastUpdateDate] [datetime] NULL," & vbNewLine &
                       "	[LastUpdateTime] [datetime] NULL," & vbNewLine &
                       "	[FloodCessPer] [float] NULL," & vbNewLine &
                       "	[ExciseDutyPer] [float] NULL," & vbNewLine &
                       " CONSTRAINT [PK_tblTaxClass] PRIMARY KEY NONCLUSTERED " & vbNewLine &
                       "(" & vbNewLine &
                       "	[TaxClassID] ASC" & vbNewLine &
                       ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]," & vbNewLine &
                       " CONSTRAINT [AK_UniqueTaxclassId] UNIQUE NONCLUSTERED " & vbNewLine &
                       "(" & vbNewLine &
                       "	[TaxClassID] ASC" & vbNewLine &
                       ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]," & vbNewLine &
                       " CONSTRAINT [IX_tblTaxClass] UNIQUE NONCLUSTERED " & vbNewLine &
                       "(" & vbNewLine &
                       "	[TaxName] ASC" & vbNewLine &
                       ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & vbNewLine &
                       ") ON [PRIMARY]" & vbNewLine)
                    ' cn reports failures through its Exception string rather than by throwing, so
                    ' it is checked and logged together with cn.QueryString.
                    If cn.Exception <> "" Then
                        Await AddLog(cn.Exception + " [" & cn.QueryString & "]", True)
                    End If
                End If
                Do While Not rs.eof()
                    ' The name is the four values joined as text; if they render as 5, 0, 1 and 0
                    ' the name is "5010". Rows that differ only in GST rates produce the same
                    ' name.
                    TaxName = rs("VAT") & rs("CessPer") & rs("RateInclusive") & rs("RateInclusivePurchase")
                    Try
                        ' Apostrophes are doubled so the name is a valid SQL literal; Val turns an
                        ' empty or non-numeric result into 0.
                        TaxClassID = Val(GetTableValue("tblTaxClass", "TaxClassID", " Where TaxName='" & TaxName.Replace("'", "''") & "'"))
                        ' A found ID of 2 or less, including 0 for no match, is treated as
                        ' unusable, and a new class is inserted.
                        If TaxClassID <= 2 Then
                            TaxClassID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                            ' The class is stored active (ActiveStatus 1), with blnCessOnTax,
                            ' ExciseDutyPer, CessPer and CompCessQty written as 0.
                            sqlstring = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer,SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values (" & TaxClassID & ",'" & TaxName.Replace("'", "''") & "'," & Val(rs("RateInclusive")) & "," & Val(rs("vat")) & "," & Val(rs("rateInclusivePurchase")) & ",0,0," & Val(rs("CGSTTAXPER")) & "," & Val(rs("SGSTTAXPER")) & "," & Val(rs("IGSTTAXPER")) & ",0,1,0) "

                            cn.Execute(sqlstring)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" & TaxName & "]", True)
                            End If
                        End If
                        ' Tags every staging row with these four rate values, so rows that differ
                        ' only in GST rates all receive the ID of whichever of them is processed
                        ' last.
                        cn.Execute("Update migratedata set taxClassId = " & TaxClassID & " where VAT = " & Val(rs("VAT")) & " and CessPer =" & Val(rs("CessPer")) & " and  RateInclusive = " & Val(rs("RateInclusive")) & " and RateInclusivePurchase= " & Val(rs("RateInclusivePurchase")))
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" & TaxName & "]", True)
                        End If
                        Await AddLog("Inserted tax class " & TaxName)
                        ' The increment is guarded so the value never goes past Maximum, which
                        ' would make the ProgressBar throw.
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    Catch ex As Exception
                        ' A failing combination is logged and skipped; the loop goes on with the
                        ' next row.
                        AddLog("Inserting tax class " & TaxName & " failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    End Try
                    ' MoveNext sits outside the inner Try, so the cursor advances even after a
                    ' failure.
                    rs.MoveNext()
                Loop
            Else
                ' This query keys the combinations on the three GST rates instead of VAT.
                rs.Open("Select Distinct CGSTTAXPER, SGSTTAXPER,IGSTTAXPER ,CessPer, RateInclusive,RateInclusivePurchase  from Migratedata")
                If rs.RecordCount > 0 Then
                    pbSubMigration.Maximum = rs.RecordCount + 30
                    pbSubMigration.Value = 10
                    Await AddLog(rs.RecordCount.ToString + " tax class details fetched from temporary table", False)
                    Application.DoEvents()
                    If tgsAmendData.Checked = False Then
                        Await AddLog("Deleting existing tax class (clear and fill is enabled)")
                        pbSubMigration.Value = 20
                        Application.DoEvents()
                        ' In this branch rows are only deleted; the table is neither dropped nor
                        ' recreated, and HSN tables are left as they are.
                        cn.Execute("delete from tblTaxClass ")
                        If cn.Exception <> "" Then
                            Await AddLog(cn.Exception + " [" & cn.QueryString & "]", True)
                        End If
                    End If
                    Do While Not rs.eof()
                        ' The name joins six values, for example 2.5, 2.5, 5, 0, 1 and 0 give
                        ' "2.52.55010".
                        TaxName = rs("CGSTTAXPER") & rs("SGSTTAXPER") & rs("IGSTTAXPER") & rs("CessPer") & rs("RateInclusive") & rs("RateInclusivePurchase")
                        Try
                            ' No name lookup happens here; each distinct row is inserted with a
                            ' new ID, and VAT is written as 0.
                            TaxClassID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                            sqlstring = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer,SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values (" & TaxClassID & ",'" & TaxName.Replace("'", "''") & "'," & Val(rs("RateInclusive")) & ",0," & Val(rs("rateInclusivePurchase")) & ",0,0," & Val(rs("CGSTTAXPER")) & "," & Val(rs("SGSTTAXPER")) & "," & Val(rs("IGSTTAXPER")) & ",0,1,0) "
                            cn.Execute(sqlstring)
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" & TaxName & "]", True)
                            End If
                            ' All six values must match, which is the same key the Distinct query
                            ' grouped on.
                            cn.Execute("Update migratedata set taxClassId = " & TaxClassID & " where CGSTTAXPER = " & Val(rs("CGSTTAXPER")) & " and SGSTTAXPER =" & Val(rs("SGSTTAXPER")) & " and IGSTTAXPER =" & Val(rs("IGSTTAXPER")) & " and CessPer =" & Val(rs("CessPer")) & " and RateInclusive = " & Val(rs("RateInclusive")) & " and RateInclusivePurchase= " & Val(rs("RateInclusivePurchase")))
                            If cn.Exception <> "" Then
                                Await AddLog(cn.Exception + " [" & TaxName & "]", True)
                            End If
                            Await AddLog("Inserted tax class " & TaxName)
                            If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                            Application.DoEvents()
                        Catch ex As Exception
                            AddLog("Inserting tax class " & TaxName & " failed", True)
                            If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                            Application.DoEvents()
                        End Try
                        rs.MoveNext()
                    Loop
                End If
            End If


            Await AddLog("Tax class migration completed")
            ' Forces the bar to full, since the guarded increments and the reserved steps usually
            ' leave it short.
            pbSubMigration.Value = pbSubMigration.Maximum
            Application.DoEvents()
        Catch ex As Exception
            ' Any failure outside the per-row handlers ends the step, is logged as an error, and
            ' is shown in a message box titled with the product name.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function



End Class
