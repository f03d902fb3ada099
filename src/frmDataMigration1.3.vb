' Imports a stock company's items and positive-quantity batches from an older database into the
' form's grids, and holds helpers used during migration. ImportFromStd54 reads three settings from
' tblAppSettings, and these decide which item query is built and how each item's BatchMode is
' labelled. The result is bound to dgvExcel and handed to ValidateItemsERP54. GetBatchCode builds
' batch codes through GenerateBatchCode and probes tblItemStock until it finds an unused one.
' fillmigratetable copies staged rows from MigrateDataTmp into MigrateData. The remaining handlers
' drive the log panel, the row tooltips and the item/ledger choice stored in DCSApp.ExcelSeltype.
#Region "Import"
Imports System.Drawing.Color
Imports System.ComponentModel
#End Region

Partial Public Class frmDataMigration1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the old company's stock batches into DgvStockItm and its item master into dgvExcel,
    ''' then runs ValidateItemsERP54. Returns True only when every step completes. Returns False
    ''' when no company is chosen, or when any exception is caught, logged and shown.
    ''' </summary>
    Private Function ImportFromStd54() As Boolean
        Try

            ' A negative SelectedIndex means the combo has no selection, so the import stops
            ' before any query runs or the progress bar moves.
            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If

            ' The bar runs on a 0 to 100 scale and is moved to 20, 40 and 50 as the stages finish.
            ' DoEvents lets the label and bar repaint while the queries block the UI thread.
            pbTemp.Value = 0
            pbTemp.Maximum = 100

            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()


            Dim strqry As String
            ' Selects each stocked batch with a quantity above zero, with '%' removed from the
            ' item code. BatchCode is returned twice, once as BatchUnique. DISTINCT plus the GROUP
            ' BY over every selected rate column collapse duplicate stock rows with identical
            ' values.
            strqry = "  " & vbCrLf & _
 " select " & _
 " distinct  " & _
 "s.Itemid,REPLACE(i.ItemCode, '%', '') AS ItemCode " & _
  ", BatchCode ,BatchCode as BatchUnique" & _
 ",isnull(Qty,0) as Qty," & vbCrLf & _
 "S.Mrp,S.Prate,Crate,S.SRate" & vbCrLf & _
 " from  tblstock S inner join tblItemMaster I on I.itemID=S.ItemID" & vbCrLf & _
 " where isnull(Qty,0)>0 " & vbCrLf & _
 " group by S.Itemid,BatchCode,Qty,S.Mrp,S.Prate,S.Crate,S.SRate,i.ItemCode" & vbCrLf & _
 " order by S.ItemID Asc" & vbCrLf & _
 ""
            OldCn.Open(strqry)
            DgvStockItm.DataSource = OldCn.sqlDT


            ' Each of the three settings reads gives the variable ValueName when the key exists,
            ' and 0 when the stored value is NULL. When the key row is missing, eof is true and
            ' the variable keeps its default.
            OldCn.Open(" " & vbCrLf & _
 " SELECT isnull(ValueName,0) as ValueName,'batchWiSinlMRPR' as BatchmodeType from tblAppSettings where KeyName='BLNBATCHCODE' " & vbCrLf & _
 " ")
            Dim blnbatchcode As String
            If Not OldCn.eof Then
                blnbatchcode = OldCn.fields("ValueName").ToString
            End If
            OldCn.Open(" " & vbCrLf & _
 " SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' " & vbCrLf & _
 " ")
            Dim blnexpiery As String
            If Not OldCn.eof Then
                blnexpiery = OldCn.fields("ValueName").ToString
            End If

            OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'" & vbCrLf & _
 vbTab & " as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
            Dim blnmultibatchrate As String
            If Not OldCn.eof Then
                blnmultibatchrate = OldCn.fields("ValueName").ToString
            End If


            Dim Query1 As String = ""
            Dim Query2 As String = ""
            Dim Query3 As String = ""


            ' The flags are checked in priority order. The multi-batch-rate setting wins over the
            ' batch-code setting, and only when neither equals 1 is the default query used. The
            ' three queries differ only in how BLNbOARDrATE maps to BatchMode.
            If blnmultibatchrate = 1 Then
                ' With multi-batch rates, BLNbOARDrATE 0 (or NULL) becomes 'Batch With Multi MRP',
                ' 2 becomes a normal item and 1 a board-rate item. Any other value matches no
                ' WHEN, so BatchMode comes out NULL. Every row gets the fixed BatchCode '1',
                ' expiry '1-Jan-1990', zero QOH/Prate/Crate, and i.SRate as Srate1. VAT is CGST
                ' plus SGST, with NULLs counted as 0. The inner joins keep only items that have
                ' rows in rates, HSN, stock history, stock and categories. DISTINCT removes the
                ' repeats those joins produce.
                Query1 = " select distinct  " & _
              " REPLACE(i.ItemCode, '%', '') as ItemCode,REPLACE( i.ItemName, '%', '') as ItemName," & vbCrLf & _
              "c.Category,case when i.Manufacturer='' or i.Manufacturer=null then" & vbCrLf & _
              "'<NONE>'" & vbCrLf & _
              "else" & vbCrLf & _
              "isnull(i.Manufacturer,'<NONE>') " & vbCrLf & _
              "end as MnfName,i.Description,0 as BlnExpiry," & vbCrLf & _
              "i.PLUNo,H.HSNCODE,isnull(H.CGSTTaxPer,0)+isnull(H.SGSTTaxPer,0) VAT," & vbCrLf & _
              "H.CGSTTaxPer,H.SGSTTaxPer,H.IGSTTaxPer,H.CessPer,'1' as  BatchCode,'1-Jan-1990' 'Expirydate'," & vbCrLf & _
              "I.RateInclusive ,I.RateInclusivePurchase, 0 as QOH," & vbCrLf & _
              "i.MRP,0 as Prate, 0 as Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5," & vbCrLf & _
              "'' as ItemCodeUniCode,'' as ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname," & vbCrLf & _
              "case " & vbCrLf & _
              "when  isnull(I.BLNbOARDrATE,0) =0 then 'Batch With Multi MRP'" & vbCrLf & _
              "when isnull(I.BLNbOARDrATE,0) =2 then 'Normal Item Single Barcode'" & vbCrLf & _
              "when isnull(I.BLNbOARDrATE,0) =1 then 'BoardRate Product Single Barcode' " & vbCrLf & _
              "end 'BatchMode'" & vbCrLf & _
              " from tblItemMaster  I " & vbCrLf & _
              " inner join  tblItemRates" & vbCrLf & _
              "T on T.ItemID=I.ItemID" & vbCrLf & _
              " inner join tblHSNCode H on H.HSNID=I.HSNID" & vbCrLf & _
              "inner join tblStockHistory S on S.ItemID=i.ItemID" & vbCrLf & _
              "inner join tblstock stk on stk.ItemID=i.ItemID" & vbCrLf & _
              " inner join tblCategories C on C.CategoryID=i.CategoryID"


            ElseIf blnbatchcode = 1 Then
                ' With batch codes on, BLNbOARDrATE 0, NULL or 2 is labelled a normal
                ' single-barcode item and every other value a board-rate item. The other columns
                ' match the multi-rate query, including '<NONE>' for an empty or NULL
                ' manufacturer.
                Query1 = " select distinct  " & _
                         " REPLACE(i.ItemCode, '%', '') as ItemCode,REPLACE( i.ItemName, '%', '') as ItemName," & vbCrLf & _
                         "c.Category,case when i.Manufacturer='' or i.Manufacturer=null then" & vbCrLf & _
                         "'<NONE>'" & vbCrLf & _
                         "else" & vbCrLf & _
                         "isnull(i.Manufacturer,'<NONE>') " & vbCrLf & _
                         "end as MnfName,i.Description,0 as BlnExpiry," & vbCrLf & _
                         "i.PLUNo,H.HSNCODE,isnull(H.CGSTTaxPer,0)+isnull(H.SGSTTaxPer,0) VAT," & vbCrLf & _
                         "H.CGSTTaxPer,H.SGSTTaxPer,H.IGSTTaxPer,H.CessPer,'1' as  BatchCode,'1-Jan-1990' 'Expirydate'," & vbCrLf & _
                         "I.RateInclusive ,I.RateInclusivePurchase, 0 as QOH," & vbCrLf & _
                         "i.MRP,0 as Prate, 0 as Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5," & vbCrLf & _
                         "'' as ItemCodeUniCode,'' as ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname," & vbCrLf & _
                         "case " & vbCrLf & _
                         "when  isnull(I.BLNbOARDrATE,0) =0 or  isnull(I.BLNbOARDrATE,0) =2 then 'Normal Item Single Barcode' else 'BoardRate Product Single Barcode' " & vbCrLf & _
                         "end 'BatchMode'" & vbCrLf & _
                         " from tblItemMaster  I " & vbCrLf & _
                         " inner join  tblItemRates" & vbCrLf & _
                         "T on T.ItemID=I.ItemID" & vbCrLf & _
                         " inner join tblHSNCode H on H.HSNID=I.HSNID" & vbCrLf & _
                         "inner join tblStockHistory S on S.ItemID=i.ItemID" & vbCrLf & _
                         "inner join tblstock stk on stk.ItemID=i.ItemID" & vbCrLf & _
                         " inner join tblCategories C on C.CategoryID=i.CategoryID"

            Else
                ' In the default case, only BLNbOARDrATE exactly 1 is a board-rate item.
                ' Everything else, including NULL, is a normal single-barcode item.
                Query3 = " select distinct  " & _
                         " REPLACE(i.ItemCode, '%', '') as ItemCode,REPLACE( i.ItemName, '%', '') as ItemName," & vbCrLf & _
                         "c.Category,case when i.Manufacturer='' or i.Manufacturer=null then" & vbCrLf & _
                         "'<NONE>'" & vbCrLf & _
                         "Else" & vbCrLf & _
                         "                isnull(i.Manufacturer,'<NONE>') " & vbCrLf & _
                         "end as MnfName,i.Description,0 as BlnExpiry," & vbCrLf & _
                         "i.PLUNo,H.HSNCODE,isnull(H.CGSTTaxPer,0)+isnull(H.SGSTTaxPer,0) VAT," & vbCrLf & _
                         "H.CGSTTaxPer,H.SGSTTaxPer,H.IGSTTaxPer,H.CessPer,'1' as  BatchCode,'1-Jan-1990' 'Expirydate'," & vbCrLf & _
                         "I.RateInclusive ,I.RateInclusivePurchase, 0 as QOH," & vbCrLf & _
                         "i.MRP,0 as Prate, 0 as Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5," & vbCrLf & _
                         "'' as ItemCodeUniCode,'' as ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname," & vbCrLf & _
                         "case when isnull(I.BLNbOARDrATE,0) =1  then 'BoardRate Product Single Barcode'" & vbCrLf & _
                         "else 'Normal Item Single Barcode'" & vbCrLf & _
                         "end 'BatchMode'" & vbCrLf & _
                         " from tblItemMaster  I " & vbCrLf & _
                         " inner join  tblItemRates" & vbCrLf & _
                         "T on T.ItemID=I.ItemID" & vbCrLf & _
                         " inner join tblHSNCode H on H.HSNID=I.HSNID" & vbCrLf & _
                         "inner join tblStockHistory S on S.ItemID=i.ItemID" & vbCrLf & _
                         "inner join tblstock stk on stk.ItemID=i.ItemID" & vbCrLf & _
                         " inner join tblCategories C on C.CategoryID=i.CategoryID"

            End If


            Dim Query As String = ""
            ' The If chain above assigns exactly one of Query1 or Query3. This chain therefore
            ' settles on that single query, and the UNION branches are never reached here. If both
            ' queries are ever filled, UNION also removes rows that are identical across them.
            If Query1 <> "" And Query2 <> "" And Query3 <> "" Then
                Query = Query1 & " Union " & Query2 & " union " & Query3
            ElseIf Query1 <> "" And Query2 <> "" And Query3 = "" Then
                Query = Query1 & " Union " & Query2
            ElseIf Query1 <> "" And Query2 = "" And Query3 <> "" Then
                Query = Query1 & " Union " & Query3
            ElseIf Query1 = "" And Query2 <> "" And Query3 <> "" Then
                Query = Query2 & " Union " & Query3
            ElseIf Query1 <> "" And Query2 = "" And Query3 = "" Then
                Query = Query1
            ElseIf Query1 = "" And Query2 <> "" And Query3 = "" Then
                Query = Query2
            ElseIf Query1 = "" And Query2 = "" And Query3 <> "" Then
                Query = Query3
            End If

            ' RecordCount is read after Open, so the status label shows the number of item rows
            ' about to be bound to dgvExcel.
            OldCn.Open(Query)
            pbTemp.Value = 40
            lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
            Application.DoEvents()
            dgvExcel.DataSource = OldCn.sqlDT


            pbTemp.Value = 50
            ' ValidateItemsERP54 is called only after dgvExcel has its data source, so it works on
            ' the rows just loaded.
            ValidateItemsERP54()
            Return True


        Catch ex As Exception
            ' The error is written to the import log and also shown to the user. The False result
            ' tells the caller that the import did not complete.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calls ReleaseComObject repeatedly until the reference count it returns drops to zero. Any
    ''' exception, such as the one raised for a non-COM object, is swallowed so cleanup never
    ''' interrupts the caller.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            While System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

#Region "Migrate Table To temp Table"

    Private Sub MigrateFromTempTable54()
    End Sub


    ''' <summary>
    ''' Builds a batch code as a prefix followed by the trimmed BatchID. If an error is raised, it
    ''' is shown in a message box and an empty string is returned. strActualCode is never assigned
    ''' here, so the trailing part adds nothing.
    ''' </summary>
    Public Function GenerateBatchCode(ByVal BatchID As String) As String
        On Error GoTo L1
        GenerateBatchCode = ""

        Dim strActBatchCode As String, strActualCode As String = ""
        Dim bytBatchType As String

        Select Case DCSApp.StrbatchcodePrefix.ToUpper

            ' An empty or '<YEARMONTH>' prefix yields a letter for the year plus a two-digit
            ' month. Mod binds tighter than +, so the last two year digits are taken modulo 26 and
            ' added to 65. For example, a year ending in 24 gives 65+24=89, which is 'Y'; a year
            ' ending in 26 wraps to 65, 'A'. The year comes from the clock, but the month comes
            ' from DCSApp.AppDate, so month 3 gives 'Y03'.
            Case "<YEARMONTH>", ""

                bytBatchType = 65 + Val(Mid(Now.Year.ToString, Len(Now.Year.ToString) - 1, 2)) Mod 26
                strActBatchCode = Chr(bytBatchType) & Format(Month(DCSApp.AppDate), "00")

            Case Else
                ' Any other configured prefix is used upper-cased, exactly as stored. For example,
                ' prefix 'st' with BatchID 15 gives 'ST15'.
                strActBatchCode = DCSApp.StrbatchcodePrefix.ToUpper
        End Select

        GenerateBatchCode = RTrim(Trim(strActBatchCode)) & Trim(BatchID) & Trim(strActualCode)

        Exit Function
L1:
        Dim strErr As String
        strErr = Err.Description
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        GenerateBatchCode = ""
        Exit Function
    End Function


    ''' <summary>
    ''' Returns a batch code that does not yet exist in tblItemStock, or an empty string after
    ''' showing any error. The search starts from one past the highest BatchID already stored.
    ''' </summary>
    Private Function GetBatchCode(ByVal ItemId As Long) As String

        Try
            Dim lngBatchID As Long = 0, lnginsertingitemid As Long
            Dim strActualCode As String = ""
            Dim RsClient As New sqlControl

            ' Max(BatchID)+1 gives the next free numeric id. If the query gives nothing usable,
            ' lngBatchID stays 0 and the loop below supplies a starting value.
            RsClient.Open("Select Max(BatchID) + 1 as BatchID From tblItemStock ")
            If Not RsClient.eof Then
                lngBatchID = Val(RsClient("BatchID"))
            End If

            'Get BatchID
            Do While lngBatchID <= 0
                ' Without batch codes the start is simply 1. With batch codes the user is asked,
                ' and the prompt repeats until a number above zero is entered. Cancelling or
                ' typing text gives Val 0, which asks again.
                If Not DCSApp.blnBatchCode Then
                    lngBatchID = 1
                Else
                    lngBatchID = Val(InputBox("Please enter starting batch id.", "Batch Code", "1"))
                    If lngBatchID <= 0 Then
                        Continue Do
                    End If
                End If
            Loop


            If lngBatchID > 0 Then

                If Not DCSApp.blnBatchCode Then
                    ' Without batch codes the code ignores the batch id and is built from the
                    ' item, so ItemId 42 gives 'BATCH42'.
                    strActualCode = "BATCH" & Val(ItemId).ToString
                Else
                    ' Each candidate is looked up in tblItemStock, with quotes doubled inside the
                    ' SQL literal. The loop stops at the first code with no matching row, or whose
                    ' stored code is empty. Otherwise the id is incremented and the next candidate
                    ' is tried. For example, if 'Y0315' exists, 'Y0316' is tried next.
                    Do
                        strActualCode = GenerateBatchCode(lngBatchID)
                        RsClient.Close()
                        RsClient.Open("Select top 1 isnull(batchcode,'') as batchcode from tblItemStock where batchcode='" & strActualCode.Replace("'", "''") & "' ")
                        If RsClient.eof Or RsClient.RecordCount <= 0 Then
                            Exit Do
                        Else
                            If RsClient("batchcode") = "" Then
                                Exit Do
                            End If
                        End If

                        lngBatchID += 1
                    Loop
                End If
            End If
            Return strActualCode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Formats the value with DCSApp.Gdecimal decimal places using a fixed-point format. For
    ''' example, Gdecimal 2 turns 3.5 into '3.50'. The MyFormat argument is not consulted. If
    ''' formatting fails, the raw value is returned converted to a string.
    ''' </summary>
    Public Function FormatAmt(ByVal myValue As Double, ByVal MyFormat As String) As String
        Try
            Return Format(Val(myValue), "f" & DCSApp.Gdecimal.ToString & "")
        Catch ex As Exception
            Return myValue
        End Try
    End Function
#End Region

#Region "Error In ImportLog"
    ''' <summary>
    ''' Shows the hovered row's Tag as a tooltip over the grid. Header cells give RowIndex -1, and
    ''' the resulting exception is swallowed, so hovering outside the data rows does nothing.
    ''' </summary>
    Private Sub dgvExcel_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvExcel.CellMouseMove
        Try
            ToolTip1.Show(dgvExcel.Rows(e.RowIndex).Tag, dgvExcel)
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub dgvExcel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvExcel.MouseHover

    End Sub


    Private Sub fillmigratetable()

        ' Copies every staged row from MigrateDataTmp into MigrateData column by column, filling
        ' defaults for NULLs. The expiry flag, both rate-inclusive flags and blnCessOnTax become
        ' 0, and a missing Expirydate becomes '12-01-2099'. The column lists must stay in the same
        ' order, because INSERT…SELECT matches columns by position, not by name.
        Dim strqry As String = "INSERT INTO [dbo].[MigrateData]" & vbCrLf & _
                 "(" & vbCrLf & _
                 "    [ItemCode]," & vbCrLf & _
                 "    [ItemName]," & vbCrLf & _
                 "    [Category]," & vbCrLf & _
                 "    [MnfName]," & vbCrLf & _
                 "    [Description]," & vbCrLf & _
                 "    [BlnExpiryItem]," & vbCrLf & _
                 "    [PLUNo]," & vbCrLf & _
                 "    [HSNCODE]," & vbCrLf & _
                 "    [VAT]," & vbCrLf & _
                 "    [CGSTTaxPer]," & vbCrLf & _
                 "    [SGSTTaxPer]," & vbCrLf & _
                 "    [IGSTTaxPer]," & vbCrLf & _
                 "    [CessPer]," & vbCrLf & _
                 "    [BatchCode]," & vbCrLf & _
                 "    [Expirydate]," & vbCrLf & _
                 "    [RateInclusive]," & vbCrLf & _
                 "    [RateInclusivePurchase]," & vbCrLf & _
                 "    [QOH]," & vbCrLf & _
                 "    [MRP]," & vbCrLf & _
                 "    [Prate]," & vbCrLf & _
                 "    [Crate]," & vbCrLf & _
                 "    [Srate1]," & vbCrLf & _
                 "    [Srate2]," & vbCrLf & _
                 "    [Srate3]," & vbCrLf & _
                 "    [Srate4]," & vbCrLf & _
                 "    [Srate5]," & vbCrLf & _
                 "    [MnfID]," & vbCrLf & _
                 "    [ItemID]," & vbCrLf & _
                 "    [HSNID]," & vbCrLf & _
                 "    [CategoryID]," & vbCrLf & _
                 "    [TaxClassID]," & vbCrLf & _
                 "    [batchcodepiece]," & vbCrLf & _
                 "    [WindowType]," & vbCrLf & _
                 "    [AreaID]," & vbCrLf & _
                 "    [Area]," & vbCrLf & _
                 "    [Remarks]," & vbCrLf & _
                 "    [ParentID]," & vbCrLf & _
                 "    [TaxName]," & vbCrLf & _
                 "    [blnCessOnTax]," & vbCrLf & _
                 "    [ActiveStatus]," & vbCrLf & _
                 "    [CompCessQty]," & vbCrLf & _
                 "    [ExciseDutyPer]," & vbCrLf & _
                 "    [HSNDECRIPTION]," & vbCrLf & _
                 "    [StockOrService]," & vbCrLf & _
                 "    [slabtaxString]," & vbCrLf & _
                 "    [HSNCODEUnique]," & vbCrLf & _
                 "    [AccountGroupID]," & vbCrLf & _
                 "    [AccountGroup]," & vbCrLf & _
                 "    [MaintainBudget]," & vbCrLf & _
                 "    [Nature]," & vbCrLf & _
                 "    [SortOrder]," & vbCrLf & _
                 "    [HID]," & vbCrLf & _
                 "    [lid]," & vbCrLf & _
                 "    [Lname]," & vbCrLf & _
                 "    [LaliasName]," & vbCrLf & _
                 "    [GroupName]," & vbCrLf & _
                 "    [Type]," & vbCrLf & _
                 "    [OpBalance]," & vbCrLf & _
                 "    [address]," & vbCrLf & _
                 "    [CreditDays]," & vbCrLf & _
                 "    [PHONE]," & vbCrLf & _
                 "    [Fax]," & vbCrLf & _
                 "    [targetAmt]," & vbCrLf & _
                 "    [eMAILaDDRESS]," & vbCrLf & _
                 "    [Mobileno]," & vbCrLf & _
                 "    [DiscPer]," & vbCrLf & _
                 "    [Blnbank]," & vbCrLf & _
                 "    [PLId]," & vbCrLf & _
                 "    [BlnBillwise]," & vbCrLf & _
                 "    [DOB]," & vbCrLf & _
                 "    [StateId]," & vbCrLf & _
                 "    [BlnWallet]," & vbCrLf & _
                 "    [blnCoupon]," & vbCrLf & _
                 "    [TransComn]," & vbCrLf & _
                 "    [blnSMSWelcome]," & vbCrLf & _
                 "    [DLNO]," & vbCrLf & _
                 "    [TDS]," & vbCrLf & _
                 "    [LedgerNameUnicode]," & vbCrLf & _
                 "    [LedgerAliasNameUnicode]," & vbCrLf & _
                 "    [ContactPerson]," & vbCrLf & _
                 "    [TaxParameter]," & vbCrLf & _
                 "    [CatDiscPer]," & vbCrLf & _
                 "    [Manufacturer]," & vbCrLf & _
                 "    [PGID]," & vbCrLf & _
                 "    [Unit]," & vbCrLf & _
                 "    [UNITID]," & vbCrLf & _
                 "    [ROL]," & vbCrLf & _
                 "    [MinQty]," & vbCrLf & _
                 "    [MaxQty]," & vbCrLf & _
                 "    [MinRate]," & vbCrLf & _
                 "    [MaxRate]," & vbCrLf & _
                 "    [Rack]," & vbCrLf & _
                 "    [AgentCommPer]," & vbCrLf & _
                 "    [Coolie]," & vbCrLf & _
                 "    [ProductType]" & vbCrLf & _
                 ")" & vbCrLf & _
                 "SELECT" & vbCrLf & _
                 "     [ItemCode]," & vbCrLf & _
                 "    [ItemName]," & vbCrLf & _
                 "    [Category]," & vbCrLf & _
                 "    [MnfName]," & vbCrLf & _
                 "    [Description]," & vbCrLf & _
                 "      isnull([BlnExpiryItem],0)," & vbCrLf & _
                 "    [PLUNo]," & vbCrLf & _
                 "    [HSNCODE]," & vbCrLf & _
                 "    [VAT]," & vbCrLf & _
                 "    [CGSTTaxPer]," & vbCrLf & _
                 "    [SGSTTaxPer]," & vbCrLf & _
                 "    [IGSTTaxPer]," & vbCrLf & _
                 "    [CessPer]," & vbCrLf & _
                 "    [BatchCode]," & vbCrLf & _
                 "    isnull([Expirydate],'12-01-2099')," & vbCrLf & _
                 "    isnull([RateInclusive],0)," & vbCrLf & _
                 "      isnull([RateInclusivePurchase],0)," & vbCrLf & _
                 "    [QOH]," & vbCrLf & _
                 "    [MRP]," & vbCrLf & _
                 "    [Prate]," & vbCrLf & _
                 "    [Crate]," & vbCrLf & _
                 "    [Srate1]," & vbCrLf & _
                 "    [Srate2]," & vbCrLf & _
                 "    [Srate3]," & vbCrLf & _
                 "    [Srate4]," & vbCrLf & _
                 "    [Srate5]," & vbCrLf & _
                 "    [MnfID]," & vbCrLf & _
                 "    [ItemID]," & vbCrLf & _
                 "    [HSNID]," & vbCrLf & _
                 "    [CategoryID]," & vbCrLf & _
                 "    [TaxClassID]," & vbCrLf & _
                 "    [batchcodepiece]," & vbCrLf & _
                 "    [WindowType]," & vbCrLf & _
                 "    [AreaID]," & vbCrLf & _
                 "    [Area]," & vbCrLf & _
                 "    [Remarks]," & vbCrLf & _
                 "    [ParentID]," & vbCrLf & _
                 "    [TaxName]," & vbCrLf & _
                 "      isnull([blnCessOnTax],0)," & vbCrLf & _
                 "    [ActiveStatus]," & vbCrLf & _
                 "    [CompCessQty]," & vbCrLf & _
                 "    [ExciseDutyPer]," & vbCrLf & _
                 "    [HSNDECRIPTION]," & vbCrLf & _
                 "    [StockOrService]," & vbCrLf & _
                 "    [slabtaxString]," & vbCrLf & _
                 "    [HSNCODEUnique]," & vbCrLf & _
                 "    [AccountGroupID]," & vbCrLf & _
                 "    [AccountGroup]," & vbCrLf & _
                 "    [MaintainBudget]," & vbCrLf & _
                 "    [Nature]," & vbCrLf & _
                 "    [SortOrder]," & vbCrLf & _
                 "    [HID]," & vbCrLf & _
                 "    [lid]," & vbCrLf & _
                 "    [Lname]," & vbCrLf & _
                 "    [LaliasName]," & vbCrLf & _
                 "    [GroupName]," & vbCrLf & _
                 "    [Type]," & vbCrLf & _
                 "    [OpBalance]," & vbCrLf & _
                 "    [address]," & vbCrLf & _
                 "    [CreditDays]," & vbCrLf & _
                 "    [PHONE]," & vbCrLf & _
                 "    [Fax]," & vbCrLf & _
                 "    [targetAmt]," & vbCrLf & _
                 "    [eMAILaDDRESS]," & vbCrLf & _
                 "    [Mobileno]," & vbCrLf & _
                 "    [DiscPer]," & vbCrLf & _
                 "    [Blnbank]," & vbCrLf & _
                 "    [PLId]," & vbCrLf & _
                 "    [BlnBillwise]," & vbCrLf & _
                 "    [DOB]," & vbCrLf & _
                 "    [StateId]," & vbCrLf & _
                 "    [BlnWallet]," & vbCrLf & _
                 "    [blnCoupon]," & vbCrLf & _
                 "    [TransComn]," & vbCrLf & _
                 "    [blnSMSWelcome]," & vbCrLf & _
                 "    [DLNO]," & vbCrLf & _
                 "    [TDS]," & vbCrLf & _
                 "    [LedgerNameUnicode]," & vbCrLf & _
                 "    [LedgerAliasNameUnicode]," & vbCrLf & _
                 "    [ContactPerson]," & vbCrLf & _
                 "    [TaxParameter]," & vbCrLf & _
                 "    [CatDiscPer]," & vbCrLf & _
                 "    [Manufacturer]," & vbCrLf & _
                 "    [PGID]," & vbCrLf & _
                 "    [Unit]," & vbCrLf & _
                 "    [UNITID]," & vbCrLf & _
                 "    [ROL]," & vbCrLf & _
                 "    [MinQty]," & vbCrLf & _
                 "    [MaxQty]," & vbCrLf & _
                 "    [MinRate]," & vbCrLf & _
                 "    [MaxRate]," & vbCrLf & _
                 "    [Rack]," & vbCrLf & _
                 "    [AgentCommPer]," & vbCrLf & _
                 "    [Coolie]," & vbCrLf & _
                 "    [ProductType]" & vbCrLf & _
                 vbTab & "from [dbo].[MigrateDataTmp]"

        cn.Execute(strqry)
        cn.Execute("Delete * from MigrateDataTmp")
        cn.Execute(strqry)

    End Sub

    ''' <summary>
    ''' Encodes four tax slabs as 'start&lt;-&gt;end&lt;-&gt;class//' segments, always in slab order
    ''' and always four segments. TaxClassID1 to TaxClassID4 fill the class slots, and TaxClassID is
    ''' not read. A slab whose start and end are both 0 gets class 0 whatever was passed. For
    ''' example, slab 1 from 0 to 1000 with class 3, followed by three empty slabs, gives
    ''' '0&lt;-&gt;1000&lt;-&gt;3//0&lt;-&gt;0&lt;-&gt;0//0&lt;-&gt;0&lt;-&gt;0//0&lt;-&gt;0&lt;-&gt;0//'.
    ''' </summary>
    Public Function GetSlabString(ByVal ValueStartSB1 As Double, ByVal ValueStartSB2 As Double, ByVal ValueStartSB3 As Double, ByVal ValueStartSB4 As Double,
                              ByVal ValueEndSB1 As Double, ByVal ValueEndSB2 As Double, ByVal ValueEndSB3 As Double, ByVal ValueEndSB4 As Double, ByVal TaxClassID As Integer,
                              ByVal TaxClassID1 As Integer, ByVal TaxClassID2 As Integer, ByVal TaxClassID3 As Integer, ByVal TaxClassID4 As Integer) As String

        Try

            Dim ReturnSlab As String = ""

            If ValueStartSB1 = 0 And ValueEndSB1 = 0 Then
                ReturnSlab &= ValueStartSB1 & "<->" & ValueEndSB1 & "<->0//"
            Else
                ReturnSlab &= ValueStartSB1 & "<->" & ValueEndSB1 & "<->" & TaxClassID1 & "//"
            End If


            If ValueStartSB2 = 0 And ValueEndSB2 = 0 Then
                ReturnSlab &= ValueStartSB2 & "<->" & ValueEndSB2 & "<->0//"
            Else
                ReturnSlab &= ValueStartSB2 & "<->" & ValueEndSB2 & "<->" & TaxClassID2 & "//"
            End If


            If ValueStartSB3 = 0 And ValueEndSB3 = 0 Then
                ReturnSlab &= ValueStartSB3 & "<->" & ValueEndSB3 & "<->0//"
            Else
                ReturnSlab &= ValueStartSB3 & "<->" & ValueEndSB3 & "<->" & TaxClassID3 & "//"
            End If


            If ValueStartSB4 = 0 And ValueEndSB4 = 0 Then
                ReturnSlab &= ValueStartSB4 & "<->" & ValueEndSB4 & "<->0//"
            Else
                ReturnSlab &= ValueStartSB4 & "<->" & ValueEndSB4 & "<->" & TaxClassID4 & "//"
            End If


            Return ReturnSlab

        Catch ex As Exception
            ' On an exception the message is shown and the function ends without a Return, so the
            ' caller receives Nothing instead of a slab string.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Function


    Private Sub dgvLog_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLog.CellDoubleClick
        ' Header row and header column clicks report index -1 and would fail on the Item lookup,
        ' so they are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        pnlLog.Visible = True
        ' Convert.ToString turns a Nothing or DBNull cell into an empty string, so the log panel
        ' opens blank instead of failing. The panel stays visible until the hide button is
        ' clicked.
        txtLOG.Text = Convert.ToString(dgvLog.Item(e.ColumnIndex, e.RowIndex).Value)
    End Sub

    Private Sub btnHideLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHideLog.Click
        pnlLog.Visible = False
    End Sub

    Private Sub tabMigration_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabMigration.SelectedIndexChanged

    End Sub

    Private Sub ComboBoxDCS1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDCS1.SelectedIndexChanged
        ' The selection is cleared first, so any choice other than 'Item' or 'Ledger' leaves
        ' ExcelSeltype empty. Both SelectedText and Text are checked, so either a typed or a
        ' picked value matches.
        DCSApp.ExcelSeltype = ""
        If ComboBoxDCS1.SelectedText = "Item" Or ComboBoxDCS1.Text = "Item" Then
            DCSApp.ExcelSeltype = "Item"
        ElseIf ComboBoxDCS1.SelectedText = "Ledger" Or ComboBoxDCS1.Text = "Ledger" Then
            DCSApp.ExcelSeltype = "Ledger"
        End If
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click

    End Sub


    Private Sub lblMigrateStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMigrateStatus.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
