' Builds tax classes from the distinct tax-rate combinations in the Migratedata staging table,
' then writes each class's TaxClassID back onto the matching staging rows. The async routine reads
' the combinations and, unless amend mode is on, clears tblTaxClass first. It inserts one class
' per combination, named by joining its rate values, and then runs an UPDATE on Migratedata.
' Progress goes to pbSubMigration and messages go to AddLog, with Application.DoEvents between
' steps so the form keeps repainting. The two shared helpers turn values into SQL literals for the
' statements built by string concatenation.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.Globalization
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs one of two paths. The VAT-aware path is used when the first query returns rows; the
    ''' GST-only fallback runs when it returns none. Both paths share the progress, logging and
    ''' per-row error handling.
    ''' </summary>
    Private Async Function FnCrateTaxClassIDPro() As Task
        Dim rsData As New sqlControl
        Dim vTmp As String
        Try
            Await AddLog("Fetching tax class details from temporary table", False)
            pbSubMigration.Value = 0
            ' The derived Vat column is 0 when VAT and CGST are both null or zero. It takes
            ' CGSTTAXPER when VAT is non-negative and CGST is positive, and otherwise keeps VAT.
            ' For example, VAT 0 with CGST 9 yields 9.
            rsData.Open("Select Distinct " & vbCrLf & _
"case when isnull(vat,0)=0 and isnull(cgsttaxper,0) =0 then 0 " & vbCrLf & _
"when isnull(vat,0)>=0 and isnull(cgsttaxper,0)>0 then cgsttaxper" & vbCrLf & _
"else vat end as Vat" & vbCrLf & _
",CessPer, RateInclusive,RateInclusivePurchase,CGSTTAXPER,SGSTTAXPER,IGSTTAXPER from Migratedata")
            If rsData.RecordCount > 0 Then
                ' The bar reserves 30 steps beyond the row count. With 5 rows the maximum is 35,
                ' the fetch sets 10 and clearing sets 20. Each row adds one, and the end of the
                ' method jumps straight to the maximum.
                pbSubMigration.Maximum = rsData.RecordCount + 30
                pbSubMigration.Value = 10
                Await AddLog(rsData.RecordCount.ToString & " tax class details fetched from temporary table", False)
                Application.DoEvents()
                ' The empty Then keeps existing tax classes when amend mode is checked. Only
                ' clear-and-fill removes them.
                If tgsAmendData.Checked = True Then
                Else
                    Await AddLog("Deleting existing tax class (clear and fill is enabled)", False)
                    pbSubMigration.Value = 20
                    Application.DoEvents()
                    ' HSN detail rows go first, then HSN codes. Any HSNID still used in TBLLEDGER
                    ' survives both deletes.
                    cn.Execute("delete from tblHSNCodeDetail where hsnid nOT IN (sELECT HSNID FROM TBLLEDGER)")
                    cn.Execute("delete from TblHSNCODE where hsnid nOT IN (sELECT HSNID FROM TBLLEDGER)")
                    cn.Execute("delete from tblTaxClass ")
                    ' Dropping and recreating the table gives a fresh schema. TaxClassID is the
                    ' primary key and is also unique, and TaxName is unique, so a repeated name
                    ' fails on insert.
                    cn.Execute("drop table tblTaxClass")
                    cn.Execute("CREATE TABLE [dbo].[tblTaxClass](" & vbCrLf &
        vbTab & "[TaxClassID] [numeric](18, 0) NOT NULL," & vbCrLf &
        vbTab & "[TaxName] [varchar](50) NOT NULL," & vbCrLf &
        vbTab & "[RateInclusive] [numeric](18, 0) NULL," & vbCrLf &
        vbTab & "[RateInclusivePurchase] [numeric](18, 0) NULL," & vbCrLf &
        vbTab & "[blnCessOnTax] [numeric](18, 0) NULL," & vbCrLf &
        vbTab & "[ActiveStatus] [numeric](18, 0) NULL," & vbCrLf &
        vbTab & "[CompCessQty] [float] NULL," & vbCrLf &
        vbTab & "[CGSTTaxPer] [float] NULL," & vbCrLf &
        vbTab & "[SGSTTaxPer] [float] NULL," & vbCrLf &
        vbTab & "[IGSTTaxPer] [float] NULL," & vbCrLf &
        vbTab & "[CessPer] [float] NULL," & vbCrLf &
        vbTab & "[VAT] [float] NULL," & vbCrLf &
        vbTab & "[SystemName] [varchar](50) NULL," & vbCrLf &
        vbTab & "[UserID] [numeric](18, 0) NULL," & vbCrLf &
        vbTab & "[LastUpdateDate] [datetime] NULL," & vbCrLf &
        vbTab & "[LastUpdateTime] [datetime] NULL," & vbCrLf &
        vbTab & "[FloodCessPer] [float] NULL," & vbCrLf &
        vbTab & "[ExciseDutyPer] [float] NULL," & vbCrLf &
     " CONSTRAINT [PK_tblTaxClass] PRIMARY KEY NONCLUSTERED " & vbCrLf &
    "(" & vbCrLf &
        vbTab & "[TaxClassID] ASC" & vbCrLf &
    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]," & vbCrLf &
    " CONSTRAINT [AK_UniqueTaxclassId] UNIQUE NONCLUSTERED " & vbCrLf &
    "(" & vbCrLf &
        vbTab & "[TaxClassID] ASC" & vbCrLf &
    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]," & vbCrLf &
    " CONSTRAINT [IX_tblTaxClass] UNIQUE NONCLUSTERED " & vbCrLf &
    "(" & vbCrLf &
        vbTab & "[TaxName] ASC" & vbCrLf &
    ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & vbCrLf &
    ") ON [PRIMARY]" & vbCrLf)

                    ' Only the outcome of the CREATE TABLE statement is examined. Errors from the
                    ' earlier deletes and the drop are not logged by this check.
                    If cn.Exception = "" Then
                    Else
                        Await AddLog(cn.Exception & " [" & cn.QueryString & "]", True)
                    End If
                End If
                Do While Not rsData.eof
                    ' The tax name joins the four values as text. VAT 5, CessPer 0, RateInclusive
                    ' 0 and RateInclusivePurchase 1 give "5001".
                    vTmp = rsData("VAT") & rsData("CessPer") & rsData("RateInclusive") & rsData("RateInclusivePurchase")
                    Try
                        Dim cLngTaxClassID As Long
                        ' When the lookup result is not numeric, Val returns 0, which falls into
                        ' the insert branch below.
                        cLngTaxClassID = Val(GetTableValue("tblTaxClass", "TaxClassID", " Where TaxName='" & ToSqlText(vTmp) & "'"))
                        ' Any ID of 2 or below counts as not found, so a new ID comes from
                        ' GetMaxID and a row is inserted. Higher IDs reuse the existing class.
                        If cLngTaxClassID <= 2 Then
                            cLngTaxClassID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                            Dim cmd As String
                            cmd = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer," & _
                            "SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values " & _
                             "(" & cLngTaxClassID & ",'" & ToSqlText(vTmp) & "'," & ToSqlNumber(rsData("RateInclusive")) & "," & _
                            Val(rsData("vat")) & "," & ToSqlNumber(rsData("rateInclusivePurchase")) & ",0,0," & Val(rsData("CGSTTAXPER")) & "," & Val(rsData("SGSTTAXPER")) & "," & Val(rsData("IGSTTAXPER")) & ",0,1,0) "

                            cn.Execute(cmd)
                            If cn.Exception = "" Then
                            Else
                                Await AddLog(cn.Exception & " [" & vTmp & "]", True)
                            End If
                        End If
                        ' Staging rows are matched on the same four values that make up the name.
                        ' The VAT compared here is the derived Vat column from the select.
                        cn.Execute("Update migratedata set taxClassId = " & cLngTaxClassID & " where VAT = " & ToSqlNumber(rsData("VAT")) & " and CessPer =" & ToSqlNumber(rsData("CessPer")) & " and  RateInclusive = " & ToSqlNumber(rsData("RateInclusive")) & " and RateInclusivePurchase= " & ToSqlNumber(rsData("RateInclusivePurchase")))
                        If cn.Exception = "" Then
                        Else
                            Await AddLog(cn.Exception & " [" & vTmp & "]", True)
                        End If
                        Await AddLog("Inserted tax class " & vTmp, False)
                        ' The guard stops the bar from exceeding its maximum when there are more
                        ' rows than reserved steps.
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()
                    Catch ex As Exception
                        ' Visual Basic does not allow Await inside a Catch block, so the log call
                        ' is not awaited. The loop then moves on to the next combination.
                        AddLog("Inserting tax class " & vTmp & " failed", True)
                        If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                        Application.DoEvents()

                    End Try
                    rsData.MoveNext()
                Loop
            Else
                ' This fallback runs only when the VAT-aware query returned no rows. It groups by
                ' the three GST rates instead of the derived Vat.
                rsData.Open("Select Distinct CGSTTAXPER, SGSTTAXPER,IGSTTAXPER ,CessPer, RateInclusive,RateInclusivePurchase  from Migratedata")
                If rsData.RecordCount > 0 Then
                    pbSubMigration.Maximum = rsData.RecordCount + 30
                    pbSubMigration.Value = 10
                    Await AddLog(rsData.RecordCount.ToString & " tax class details fetched from temporary table", False)
                    Application.DoEvents()
                    If tgsAmendData.Checked = True Then
                    Else
                        Await AddLog("Deleting existing tax class (clear and fill is enabled)", False)
                        pbSubMigration.Value = 20
                        Application.DoEvents()
                        ' This path only empties tblTaxClass. It neither recreates the table nor
                        ' touches the HSN tables.
                        cn.Execute("delete from tblTaxClass ")
                        If cn.Exception = "" Then
                        Else
                            Await AddLog(cn.Exception & " [" & cn.QueryString & "]", True)
                        End If
                    End If

                    Do While Not rsData.eof
                        ' The name here joins six values: the three GST rates, cess and both
                        ' inclusive flags.
                        vTmp = rsData("CGSTTAXPER") & rsData("SGSTTAXPER") & rsData("IGSTTAXPER") & rsData("CessPer") & rsData("RateInclusive") & rsData("RateInclusivePurchase")
                        Try
                            Dim cLngTaxClassID As Long
                            ' There is no lookup by name in this path, so every distinct
                            ' combination gets a fresh ID from GetMaxID.
                            cLngTaxClassID = GetMaxID("tblTaxClass", "TaxClassId", "", "")
                            Dim cmd As String
                            ' VAT is written as a literal 0, and only the GST percentages carry
                            ' rates.
                            cmd = "insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,ExciseDutyPer,CGSTTaxPer," & _
                            "SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty) values " & _
                             "(" & cLngTaxClassID & ",'" & ToSqlText(vTmp) & "'," & ToSqlNumber(rsData("RateInclusive")) & "," & _
                            "0," & ToSqlNumber(rsData("rateInclusivePurchase")) & ",0,0," & Val(rsData("CGSTTAXPER")) & "," & Val(rsData("SGSTTAXPER")) & "," & Val(rsData("IGSTTAXPER")) & ",0,1,0) "

                            cn.Execute(cmd)
                            If cn.Exception = "" Then
                            Else
                                Await AddLog(cn.Exception & " [" & vTmp & "]", True)
                            End If
                            ' Staging rows must match all six values, mirroring the columns of the
                            ' distinct select.
                            cn.Execute("Update migratedata set taxClassId = " & cLngTaxClassID & " where CGSTTAXPER = " & ToSqlNumber(rsData("CGSTTAXPER")) & " and SGSTTAXPER =" & ToSqlNumber(rsData("SGSTTAXPER")) & " and IGSTTAXPER =" & ToSqlNumber(rsData("IGSTTAXPER")) & " and CessPer =" & ToSqlNumber(rsData("CessPer")) & " and RateInclusive = " & ToSqlNumber(rsData("RateInclusive")) & " and RateInclusivePurchase= " & ToSqlNumber(rsData("RateInclusivePurchase")))
                            If cn.Exception = "" Then
                            Else
                                Await AddLog(cn.Exception & " [" & vTmp & "]", True)
                            End If
                            Await AddLog("Inserted tax class " & vTmp, False)
                            If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                            Application.DoEvents()
                        Catch ex As Exception
                            AddLog("Inserting tax class " & vTmp & " failed", True)
                            If pbSubMigration.Maximum >= pbSubMigration.Value + 1 Then pbSubMigration.Value = pbSubMigration.Value + 1
                            Application.DoEvents()

                        End Try
                        rsData.MoveNext()
                    Loop
                End If
            End If
            Await AddLog("Tax class migration completed", False)
            ' This forces the bar to full whether or not any rows were processed.
            pbSubMigration.Value = pbSubMigration.Maximum
            Application.DoEvents()
        Catch ex As Exception
            ' Any failure outside the per-row handlers, such as an exception from opening the
            ' query, ends the whole routine. It is logged and shown to the user.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Doubling single quotes lets the value sit inside a quoted SQL literal, so O'Neil becomes
    ''' O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function ToSqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Shared Function ToSqlNumber(value As Object) As String
        ' Null and DBNull both convert to an empty string here, which the next line returns
        ' unchanged.
        Dim text As String = Convert.ToString(value, CultureInfo.InvariantCulture)
        If String.IsNullOrEmpty(text) Then Return ""
        ' Val reads the leading numeric part with a period as the decimal separator, so "12.5"
        ' gives 12.5 and "18abc" gives 18. Invariant formatting keeps the period in the SQL text.
        Return Val(text).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
