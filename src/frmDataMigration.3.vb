' Imports a chosen company's stock and item master from an older database through OldCn, and shows
' them in grids for checking before they are copied on. ImportFromStd54 reads stock batches first,
' then three tblAppSettings flags, and splices two of those flags into the item query so that each
' item gets a BatchMode. GenerateBatchCode and GetBatchCode build batch codes that are not yet
' used in tblItemStock. fillmigratetable moves staged rows into MigrateData, and GetSlabString
' packs four tax slabs into one string.
Imports System.Data.OleDb

Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after both grids are bound and ValidateItemsERP54 has run. It returns
    ''' False if no company is chosen or any step throws; in that case the error is logged and
    ''' shown.
    ''' </summary>
    Private Function ImportFromStd54() As Boolean
        Try
            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If

            pbTemp.Value = 0
            pbTemp.Maximum = 100

            pbTemp.Value = 20

            ' DoEvents after each status change lets the label and progress bar repaint while the
            ' queries block the UI thread.
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()
            ' Fetches only batches with stock above zero, with '%' stripped from item codes. The
            ' grid is bound straight after, before OldCn runs the settings queries.
            OldCn.Open("  
 select  distinct  s.Itemid,REPLACE(i.ItemCode, '%', '') AS ItemCode , BatchCode ,BatchCode as BatchUnique,isnull(Qty,0) as Qty,
S.Mrp,S.Prate,Crate,S.SRate
 from  tblstock S inner join tblItemMaster I on I.itemID=S.ItemID
 where isnull(Qty,0)>0 
 group by S.Itemid,BatchCode,Qty,S.Mrp,S.Prate,S.Crate,S.SRate,i.ItemCode
 order by S.ItemID Asc
")
            DgvStockItm.DataSource = OldCn.sqlDT

            Dim strbatchcode As String
            ' isnull(ValueName,0) makes a missing value read as 0. If no settings row exists,
            ' strbatchcode stays Nothing and the later Replace yields an empty string, so the
            ' comparison with '1' fails.
            OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'batchWiSinlMRPR' as BatchmodeType from tblAppSettings where KeyName='BLNBATCHCODE' 
 ")
            If Not OldCn.eof Then
                strbatchcode = OldCn.fields("ValueName").ToString()
            End If

            Dim strBlnExpiry As String
            OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' 
 ")
            If Not OldCn.eof Then
                strBlnExpiry = OldCn.fields("ValueName").ToString()

            End If
            Dim strbln As String
            ' This flag is read into strbln and controls the 'Batch With Multi MRP' case in the
            ' item query below.
            OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'
	 as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
            If Not OldCn.eof Then
                strbln = OldCn.fields("ValueName").ToString()

            End If


            ' BatchMode is chosen in WHEN order. Board-rate flag 1 gives 'BoardRate Product Single
            ' Barcode'. Flag 0 with the batch-code setting '1' gives 'Normal Item Single Barcode',
            ' even when the multi-rate setting is also '1'. Flag 0 with only the multi-rate
            ' setting '1' gives 'Batch With Multi MRP'. Quotes in the settings are doubled before
            ' they are spliced into the SQL text.
            OldCn.Open(" select distinct   REPLACE(i.ItemCode, '%', '') ItemCode,REPLACE( i.ItemName, '%', '') as ItemName,
c.Category,case when i.Manufacturer='' or i.Manufacturer=null then
'<NONE>'
else
isnull(i.Manufacturer,'<NONE>') 
end as MnfName,i.Description,0 as BlnExpiry,
i.PLUNo,H.HSNCODE,isnull(H.CGSTTaxPer,0)+isnull(H.SGSTTaxPer,0) VAT,
H.CGSTTaxPer,H.SGSTTaxPer,H.IGSTTaxPer,H.CessPer,'1' as  BatchCode,'1-Jan-1990' 'Expirydate',
I.RateInclusive ,I.RateInclusivePurchase, 0 as QOH,
i.MRP,0 as Prate, 0 as Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5,
'' as ItemCodeUniCode,'' as ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname,
case when isnull(I.BLNbOARDrATE,0) =0  and '" & Replace(strbatchcode, "'", "''") & "'='1'  then 'Normal Item Single Barcode'
when isnull(I.BLNbOARDrATE,0) =1  then 'BoardRate Product Single Barcode'
when '" & Replace(strbln, "'", "''") & "'='1'  and isnull(I.BLNbOARDrATE,0) =0 then 'Batch With Multi MRP'
else 'Normal Item Single Barcode'
end 'BatchMode'
 from tblItemMaster  I 
 inner join  tblItemRates
T on T.ItemID=I.ItemID
 inner join tblHSNCode H on H.HSNID=I.HSNID
inner join tblStockHistory S on S.ItemID=i.ItemID
inner join tblstock stk on stk.ItemID=i.ItemID
 inner join tblCategories C on C.CategoryID=i.CategoryID")
            pbTemp.Value = 40
            lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
            Application.DoEvents()
            dgvExcel.DataSource = OldCn.sqlDT
            pbTemp.Value = 50

            ' Runs only once dgvExcel holds the item rows.
            ValidateItemsERP54()
            ImportFromStd54 = True


        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calls ReleaseComObject until the reference count reaches 0. Any exception, such as one for a
    ''' non-COM object, is swallowed.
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

    Private Sub MigrateFromTempTable54()

    End Sub

    ''' <summary>
    ''' With prefix "&lt;YEARMONTH&gt;" or an empty prefix, the letter is Chr(65 + last two year
    ''' digits Mod 26), taken from Now, and the month comes from DCSApp.AppDate. For example, digits
    ''' 30 give 30 Mod 26 = 4, so the letter is "E"; month 3 gives "03"; BatchID 15 then gives
    ''' "E0315". Any other prefix is upper-cased and used as is.
    ''' </summary>
    Public Function GenerateBatchCode(ByVal BatchID As String) As String
        On Error GoTo L1
        Dim StrFlatBatchCode As String = ""
        Dim StrBatchCode As String
        Dim YearUnique As String
        Select Case DCSApp.StrbatchcodePrefix.ToUpper
            Case "<YEARMONTH>", ""
                Dim nMonth As String
                YearUnique = 65 + Val(Mid(Now.Year.ToString, Len(Now.Year.ToString) - 1, 2)) Mod 26
                nMonth = Format(Month(DCSApp.AppDate), "00")
                StrBatchCode = Chr(CInt(YearUnique)) & nMonth
            Case Else
                StrBatchCode = DCSApp.StrbatchcodePrefix.ToUpper
        End Select
        GenerateBatchCode = Trim(StrBatchCode) & Trim(BatchID) & Trim(StrFlatBatchCode)

        Exit Function
' On error, shows the message and returns an empty string.
L1:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        GenerateBatchCode = ""

    End Function
    ''' <summary>
    ''' Starts from Max(BatchID)+1 in tblItemStock.
    ''' </summary>
    Private Function GetBatchCode(ByVal ItemId As Long) As String
        Try
            Dim BatchID As Long = 0
            Dim BatchCode As String = ""
            Dim CN3 As sqlControl
            CN3 = New sqlControl
            CN3.Open("Select Max(BatchID) + 1 as BatchID From tblItemStock ")
            If Not CN3.eof Then
                BatchID = Val(CN3("BatchID"))
            End If

            While True
                ' If no positive ID is found, 1 is used when batch codes are off. When they are
                ' on, the user is asked again until a positive number is entered; cancel returns
                ' "", and Val("") is 0, so the prompt repeats.
                If BatchID <= 0 Then
                    If Not DCSApp.blnBatchCode Then
                        BatchID = 1
                        Exit While
                    End If
                    BatchID = Val(InputBox("Please enter starting batch id.", "Batch Code", "1"))
                    If BatchID <= 0 Then Continue While
                End If
                Exit While
            End While
            If BatchID > 0 Then
                If Not DCSApp.blnBatchCode Then
                    ' With batch codes off, the code comes from the item instead, for example
                    ' ItemId 42 gives "BATCH42".
                    BatchCode = "BATCH" & Val(ItemId).ToString
                Else
                    ' Raises BatchID until GenerateBatchCode gives a code that is absent from
                    ' tblItemStock or stored as empty. For example, if "E0315" exists, "E0316" is
                    ' tried next.
                    Do While True
                        BatchCode = GenerateBatchCode(BatchID)
                        CN3.Close()
                        CN3.Open("Select top 1 isnull(batchcode,'') as batchcode from tblItemStock where batchcode='" & BatchCode.Replace("'", "''") & "' ")
                        If CN3.eof Or CN3.RecordCount <= 0 Then Exit Do
                        If CN3("batchcode") = "" Then Exit Do
                        BatchID = BatchID + 1
                    Loop
                End If

            End If
            GetBatchCode = BatchCode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            GetBatchCode = ""
        End Try
    End Function

    ''' <summary>
    ''' The format string is "f" plus DCSApp.Gdecimal, so Gdecimal 2 turns 3.5 into "3.50". If
    ''' formatting fails, the number is returned as its plain string.
    ''' </summary>
    Public Function FormatAmt(myValue As Double, MyFormat As String) As String
        Try
            FormatAmt = Format(Val(myValue), "f" & DCSApp.Gdecimal & "")
        Catch ex As Exception
            FormatAmt = myValue
        End Try
    End Function

    Private Sub dgvExcel_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvExcel.CellMouseMove
        Try
            ' Shows the hovered row's Tag as a tooltip. Errors are ignored, such as header cells
            ' where RowIndex is -1.
            ToolTip1.Show(dgvExcel.Rows(e.RowIndex).Tag, dgvExcel)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvExcel_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub fillmigratetable()
        ' Copies MigrateDataTmp column by column into MigrateData, with defaults for nulls: 0 for
        ' the flag and rate-inclusive columns, and '12-01-2099' for Expirydate.
        Dim sqlstr As String = "INSERT INTO [dbo].[MigrateData]
(
    [ItemCode],
    [ItemName],
    [Category],
    [MnfName],
    [Description],
    [BlnExpiryItem],
    [PLUNo],
    [HSNCODE],
    [VAT],
    [CGSTTaxPer],
    [SGSTTaxPer],
    [IGSTTaxPer],
    [CessPer],
    [BatchCode],
    [Expirydate],
    [RateInclusive],
    [RateInclusivePurchase],
    [QOH],
    [MRP],
    [Prate],
    [Crate],
    [Srate1],
    [Srate2],
    [Srate3],
    [Srate4],
    [Srate5],
    [MnfID],
    [ItemID],
    [HSNID],
    [CategoryID],
    [TaxClassID],
    [batchcodepiece],
    [WindowType],
    [AreaID],
    [Area],
    [Remarks],
    [ParentID],
    [TaxName],
    [blnCessOnTax],
    [ActiveStatus],
    [CompCessQty],
    [ExciseDutyPer],
    [HSNDECRIPTION],
    [StockOrService],
    [slabtaxString],
    [HSNCODEUnique],
    [AccountGroupID],
    [AccountGroup],
    [MaintainBudget],
    [Nature],
    [SortOrder],
    [HID],
    [lid],
    [Lname],
    [LaliasName],
    [GroupName],
    [Type],
    [OpBalance],
    [address],
    [CreditDays],
    [PHONE],
    [Fax],
    [targetAmt],
    [eMAILaDDRESS],
    [Mobileno],
    [DiscPer],
    [Blnbank],
    [PLId],
    [BlnBillwise],
    [DOB],
    [StateId],
    [BlnWallet],
    [blnCoupon],
    [TransComn],
    [blnSMSWelcome],
    [DLNO],
    [TDS],
    [LedgerNameUnicode],
    [LedgerAliasNameUnicode],
    [ContactPerson],
    [TaxParameter],
    [CatDiscPer],
    [Manufacturer],
    [PGID],
    [Unit],
    [UNITID],
    [ROL],
    [MinQty],
    [MaxQty],
    [MinRate],
    [MaxRate],
    [Rack],
    [AgentCommPer],
    [Coolie],
    [ProductType]
)
SELECT
     [ItemCode],
    [ItemName],
    [Category],
    [MnfName],
    [Description],
      isnull([BlnExpiryItem],0),
    [PLUNo],
    [HSNCODE],
    [VAT],
    [CGSTTaxPer],
    [SGSTTaxPer],
    [IGSTTaxPer],
    [CessPer],
    [BatchCode],
    isnull([Expirydate],'12-01-2099'),
    isnull([RateInclusive],0),
      isnull([RateInclusivePurchase],0),
    [QOH],
    [MRP],
    [Prate],
    [Crate],
    [Srate1],
    [Srate2],
    [Srate3],
    [Srate4],
    [Srate5],
    [MnfID],
    [ItemID],
    [HSNID],
    [CategoryID],
    [TaxClassID],
    [batchcodepiece],
    [WindowType],
    [AreaID],
    [Area],
    [Remarks],
    [ParentID],
    [TaxName],
      isnull([blnCessOnTax],0),
    [ActiveStatus],
    [CompCessQty],
    [ExciseDutyPer],
    [HSNDECRIPTION],
    [StockOrService],
    [slabtaxString],
    [HSNCODEUnique],
    [AccountGroupID],
    [AccountGroup],
    [MaintainBudget],
    [Nature],
    [SortOrder],
    [HID],
    [lid],
    [Lname],
    [LaliasName],
    [GroupName],
    [Type],
    [OpBalance],
    [address],
    [CreditDays],
    [PHONE],
    [Fax],
    [targetAmt],
    [eMAILaDDRESS],
    [Mobileno],
    [DiscPer],
    [Blnbank],
    [PLId],
    [BlnBillwise],
    [DOB],
    [StateId],
    [BlnWallet],
    [blnCoupon],
    [TransComn],
    [blnSMSWelcome],
    [DLNO],
    [TDS],
    [LedgerNameUnicode],
    [LedgerAliasNameUnicode],
    [ContactPerson],
    [TaxParameter],
    [CatDiscPer],
    [Manufacturer],
    [PGID],
    [Unit],
    [UNITID],
    [ROL],
    [MinQty],
    [MaxQty],
    [MinRate],
    [MaxRate],
    [Rack],
    [AgentCommPer],
    [Coolie],
    [ProductType]
	from [dbo].[MigrateDataTmp]"
        ' The staging table is emptied after the copy.
        cn.Execute(sqlstr)
        cn.Execute("Delete from MigrateDataTmp")
        cn.Execute(sqlstr)

    End Sub

    ''' <summary>
    ''' Builds four "start&lt;-&gt;end&lt;-&gt;class//" segments in order. A Double compared with
    ''' Nothing is compared with 0, so a slab whose start and end are both 0 gets class 0. For
    ''' example, start 0, end 1000 and TaxClassID1 5 give "0&lt;-&gt;1000&lt;-&gt;5//", and an empty
    ''' slab gives "0&lt;-&gt;0&lt;-&gt;0//". If an exception occurs, the message is shown and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function GetSlabString(ByVal ValueStartSB1 As Double, ByVal ValueStartSB2 As Double, ByVal ValueStartSB3 As Double, ByVal ValueStartSB4 As Double, ByVal ValueEndSB1 As Double, ByVal ValueEndSB2 As Double, ByVal ValueEndSB3 As Double, ByVal ValueEndSB4 As Double, ByVal TaxClassID As Integer, ByVal TaxClassID1 As Integer, ByVal TaxClassID2 As Integer, ByVal TaxClassID3 As Integer, ByVal TaxClassID4 As Integer) As String
        Try
            Dim SlabTaxString As String = ""
            If ValueStartSB1 = Nothing And ValueEndSB1 = Nothing Then
                SlabTaxString = SlabTaxString & ValueStartSB1 & "<->" & ValueEndSB1 & "<->" & "0" & "//"
            Else
                SlabTaxString = SlabTaxString & ValueStartSB1 & "<->" & ValueEndSB1 & "<->" & TaxClassID1 & "//"
            End If
            If ValueStartSB2 = Nothing And ValueEndSB2 = Nothing Then
                SlabTaxString = SlabTaxString & ValueStartSB2 & "<->" & ValueEndSB2 & "<->" & "0" & "//"
            Else
                SlabTaxString = SlabTaxString & ValueStartSB2 & "<->" & ValueEndSB2 & "<->" & TaxClassID2 & "//"
            End If
            If ValueStartSB3 = Nothing And ValueEndSB3 = Nothing Then
                SlabTaxString = SlabTaxString & ValueStartSB3 & "<->" & ValueEndSB3 & "<->" & "0" & "//"
            Else
                SlabTaxString = SlabTaxString & ValueStartSB3 & "<->" & ValueEndSB3 & "<->" & TaxClassID3 & "//"
            End If
            If ValueStartSB4 = Nothing And ValueEndSB4 = Nothing Then
                SlabTaxString = SlabTaxString & ValueStartSB4 & "<->" & ValueEndSB4 & "<->" & "0" & "//"
            Else
                SlabTaxString = SlabTaxString & ValueStartSB4 & "<->" & ValueEndSB4 & "<->" & TaxClassID4 & "//"
            End If
            GetSlabString = SlabTaxString
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    Private Sub dgvLog_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLog.CellDoubleClick
        pnlLog.Visible = True
        ' Shows the full text of the double-clicked log cell in the log panel.
        txtLOG.Text = dgvLog.Item(e.ColumnIndex, e.RowIndex).Value.ToString
    End Sub

    Private Sub btnHideLog_Click(sender As Object, e As EventArgs) Handles btnHideLog.Click
        pnlLog.Visible = False
    End Sub

    Private Sub tabMigration_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBoxDCS1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDCS1.SelectedIndexChanged
        ' Clears the type first, so any text other than "Item" or "Ledger" leaves it empty. Both
        ' SelectedText and Text are checked.
        DCSApp.ExcelSeltype = ""
        If ComboBoxDCS1.SelectedText = "Item" Or ComboBoxDCS1.Text = "Item" Then
            DCSApp.ExcelSeltype = "Item"
        ElseIf ComboBoxDCS1.SelectedText = "Ledger" Or ComboBoxDCS1.Text = "Ledger" Then
            DCSApp.ExcelSeltype = "Ledger"
        End If
    End Sub



    Private Sub btnFinish_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub lblMigrateStatus_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub
End Class
