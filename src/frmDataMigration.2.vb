' Pulls item and ledger data out of an older company database and into the migration grids, and
' exports item or ledger templates to Excel. The wizard buttons step between pages, and the server
' and client ID controls reset the company choice. Each ImportFrom function follows the same
' pattern. It requires a selected company, runs queries through the shared OldCn object, binds the
' last result to dgvExcel and hands off to a validation routine. The progress bar and status label
' are updated along the way. OldCn holds only one result at a time, so each query's data is read
' or bound before the next Open replaces it.
Imports System.Data.SqlClient
Imports System.IO
Imports InventoryBiz.clsMain
Imports InventoryBiz.clsCommon

Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxDCS1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmDataMigration_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' objStreamWriter is shared with the rest of the form and may never have been opened, so it is
    ''' released only when it exists.
    ''' </summary>
    Private Sub frmDataMigration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not objStreamWriter Is Nothing Then
            objStreamWriter.Close()
            objStreamWriter.Dispose()
        End If
    End Sub

    Private Sub frmDataMigration_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the error-log path in the application's startup folder and makes sure the file
    ''' exists. Returns True if the file was already there or was created, and False if creation
    ''' failed or anything threw.
    ''' </summary>
    Private Function CreateLogFile() As Boolean
        Try

            LogFileName = "PelmemexSolbedexErrorLog.txt"
            ' Checks the last character so exactly one backslash separates folder and name.
            ' "C:\App" becomes "C:\App\" plus the name, while "C:\App\" is used as it is.
            If Application.StartupPath.Substring(Application.StartupPath.Length - 1, 1) = "\" Then
                LogFileName = Application.StartupPath & LogFileName
            Else
                LogFileName = Application.StartupPath & "\" & LogFileName
            End If

            ' An existing log is left as it is, so earlier entries are not truncated by
            ' File.Create.
            If File.Exists(LogFileName) Then
                Return True
            End If

            File.Create(LogFileName)

            If File.Exists(LogFileName) Then
                Return True
            End If

            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub frmDataMigration_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub CheckSelected()

    End Sub



    ''' <summary>
    ''' Clicking a cell anywhere, not only on its content, restores the grid's default migration
    ''' styling.
    ''' </summary>
    Private Sub dgvMigrationType_CellClick1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMigrationType.CellClick
        SetDefaultMigrationCellStyle()

    End Sub

    Private Sub dgvMigrationType_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMigrationType.CellContentClick
        SetDefaultMigrationCellStyle()

    End Sub



    Private Sub tgsAmendData_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Any forward move leaves a page to return to, so Previous is enabled after MoveForward.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        MoveForward()
        btnPrevious.Enabled = True

    End Sub

    ''' <summary>
    ''' The company list depends on the chosen server, so a server change clears the company
    ''' selection.
    ''' </summary>
    Private Sub cmbServer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServer.SelectedIndexChanged
        ClearCompany()
    End Sub

    Private Sub cmbCompany_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The client ID also scopes which companies apply, so editing it clears the company choice
    ''' just like a server change.
    ''' </summary>
    Private Sub txtClientID_TextChanged(sender As Object, e As EventArgs) Handles txtClientID.TextChanged
        ClearCompany()
    End Sub


    ''' <summary>
    ''' Mirror of btnNext_Click: stepping back always leaves a page ahead, so Next is re-enabled.
    ''' </summary>
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        MoveBackward()
        btnNext.Enabled = True
    End Sub

    ''' <summary>
    ''' Exports a template of existing data in the layout the importer expects. The Excel type combo
    ''' decides between items and ledgers, and the placeholder text "Select" means nothing has been
    ''' chosen yet.
    ''' </summary>
    Private Sub btnExceltemplate_Click(sender As Object, e As EventArgs) Handles btnExceltemplate.Click
        Try

            If ComboBoxDCS1.Text = "Select" Then
                MessageBox.Show("Please select Excel Type", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Both SelectedText and Text are checked, so a typed value matches as well as a picked
            ' one.
            If ComboBoxDCS1.SelectedText = "Item" Or ComboBoxDCS1.Text = "Item" Then
                Dim Query As String = ""
                Dim ColumnDelimitedYN As String = ""
                Dim UniqueColumns As String = ""
                Dim UniqueMessageColumn As String = ""
                ' QOH is total pieces in minus total pieces out from item history, per item and
                ' batch. For example, 50 in and 12 out gives 38. The inner join on both item ID
                ' and BatchUnique drops items that have no history rows.
                Query = "SELECT i.ItemCode,i.ItemName,i.Category,i.MnfName,i.Description,isnull(i.BlnExpiry,0) as BlnExpiry,i.PLUNo,i.HSNCODE,i.VAT,i.CGSTTaxPer,i.SGSTTaxPer,i.IGSTTaxPer,i.CessPer,i.BatchCode,i.Expirydate,i.RateInclusive,i.RateInclusivePurchase, sum(h.TotalPieceQtyIn)-sum(h.TotalPieceQtyOut) as QOH,i.MRP,i.Prate,i.Crate,i.Srate1,i.Srate2,i.Srate3,i.Srate4,i.Srate5,i.ItemCodeUniCode,i.ItemNameUniCode,i.Rack,i.Unit,'<Main>' as ccname,i.BatchMode 
                    FROM vwItemList as i, tblItemHistory as h 
                    where i.itemid=h.ItemID and i.BatchUnique = h.BatchUnique 
                    group by i.ItemCode,i.ItemName,i.Category,i.MnfName,i.Description,i.BlnExpiry,i.PLUNo,i.HSNCODE,i.VAT,i.CGSTTaxPer,i.SGSTTaxPer,i.IGSTTaxPer,i.CessPer,i.BatchCode,i.Expirydate,i.RateInclusive,i.RateInclusivePurchase, i.MRP,i.Prate,i.Crate,i.Srate1,i.Srate2,i.Srate3,i.Srate4,i.Srate5,i.ItemCodeUniCode,i.ItemNameUniCode,i.Rack,i.Unit,i.BatchMode 
                    order by i.ItemCode"
                ' Column names are passed wrapped in commas, such as ",ItemCode,", so they can be
                ' matched as whole names inside a list.
                ColumnDelimitedYN = ",ItemCode,"
                UniqueMessageColumn = "ItemCode"
                UniqueColumns = "ItemCode"
                ExportToExcel("migrateDATA", Query, ColumnDelimitedYN, UniqueColumns, UniqueColumns)
            ElseIf ComboBoxDCS1.SelectedText = "Ledger" Or ComboBoxDCS1.Text = "Ledger" Then
                Dim Query As String = ""
                Dim ColumnDelimitedYN As String = ""
                Dim UniqueColumns As String = ""
                Dim UniqueMessageColumn As String = ""
                ' Exports only ledgers in account groups 10 and 11. StateID is renamed StateCode
                ' and Fax is renamed GSTNO to match the template headings. Grouping on every
                ' selected column collapses identical rows into one.
                Query = "SELECT         LName, LAliasName, GroupName, OpBalance, Address, Phone,
 Email, MobileNo,
 StateID as StateCode, CurrentBalance, 
 LedgerNameUnicode, LedgerAliasNameUnicode, 
						 BankAccountNo, BankIFSCCode,Fax As GSTNO                               FROM       tblLedger where AccountGroupID in(10,11)
group by 
   LName, LAliasName, GroupName, OpBalance, Address, Phone,
 Email, MobileNo,
 EntryDate,
 StateID, CurrentBalance, 
 LedgerNameUnicode, LedgerAliasNameUnicode, 
						 BankAccountNo, BankIFSCCode,Fax
order by LName"
                ColumnDelimitedYN = ",LName,"
                UniqueMessageColumn = "LName"
                UniqueColumns = "LName"
                ExportToExcelLedger("MigrateDataLedger", Query, ColumnDelimitedYN, UniqueColumns, UniqueColumns)
            End If

        Catch ex As Exception
            ' Failures are both written to the log and shown to the user, and the template export
            ' simply stops.
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

    End Sub

    Private Sub btnImportData_Click(sender As Object, e As EventArgs) Handles btnImportData.Click
        LoadDataFromCompany()

    End Sub

    ''' <summary>
    ''' Runs the Excel migration only when a file path was given. An empty path still returns True,
    ''' so callers see success with nothing imported.
    ''' </summary>
    Private Function ImportFromExcel() As Boolean
        Try
            If txtExcelFile.Text <> "" Then
                ExcelMigration(txtExcelFile.Text)
            End If

            Return True
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads items and stock from the older database layout into dgvExcel, then runs ValidateItems.
    ''' DoEvents lets the progress bar and label repaint during the long query.
    ''' </summary>
    Private Function ImportFromStd54Dubai() As Boolean
        Try

            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If
            pbTemp.Value = 0
            pbTemp.Maximum = 100
            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()
            ' Spaces are removed from ItemCode, and PLUNo falls back to the item ID. GST is split
            ' evenly: gstper 18 gives VAT 18, CGST 9, SGST 9 and IGST 18. The left join keeps
            ' items with no stock row, and their QOH becomes 0. Srate1 and Srate2 come from the
            ' stock sale rate, while Srate3 to Srate5 copy MRP.
            OldCn.Open(" SELECT replace(ItemCode,' ','') as ItemCode,ItemName,isnull(Category,'') as Category,isnull(Manufacturer,'') as MnfName,isnull(Description,'') as Description,'No' AS BlnExpiry,isnull(PLUNo,tblitemmaster.itemid) as PLUNo,'' as HSNCODE,isnull(gstper,0) as VAT,isnull(gstper,0)/2 as CGSTTaxPer,isnull(gstper,0)/2 as SGSTTaxPer,isnull(gstper,0) as IGSTTaxPer,isnull(itemcessper,0) as CessPer,isnull(BatchCode,'') as BatchCode,'31-Dec-2050' as Expirydate,case when isnull(RateInclusive,0)=1 then 'Yes' else 'No' end as RateInclusive,case when isnull(RateInclusivePurchase,0)=1 then 'Yes' else 'No' end as RateInclusivePurchase,isnull(Qty,0) as QOH,isnull(tblstock.MRP,0) as MRP,	isnull(tblstock.Prate,0) as Prate,isnull(Crate,0) as Crate,isnull(tblstock.srate,0) as Srate1,isnull(tblstock.srate,0) as Srate2,isnull(tblstock.MRP,0) as Srate3,isnull(tblstock.MRP,0) as Srate4,isnull(tblstock.MRP,0) as Srate5, isnull(batchcodepiece,'') as batchcodepiece " &
                   "  FROM tblCategories , tblItemMaster left outer join tblstock on tblitemmaster.itemid=tblstock.itemid where tblItemMaster.CategoryID = tblCategories.CategoryID ORDER BY ItemCode, BatchCode, MRP ")
            pbTemp.Value = 40
            lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
            Application.DoEvents()
            dgvExcel.DataSource = OldCn.sqlDT
            pbTemp.Value = 50
            ValidateItems()
            Return True
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads three settings from the source company, loads stock with positive quantity into
    ''' DgvStockItm, then loads item rows into dgvExcel for ValidateItemsERP54.
    ''' </summary>
    Private Function ImportFromStdERP() As Boolean
        Try
            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If
            pbTemp.Value = 0
            pbTemp.Maximum = 100
            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()
            OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'batchWiSinlMRPR' as BatchmodeType from tblAppSettings where KeyName='BLNBATCHCODE' 
 ")
            Dim batchmodedesc, serialBatchYN, blnMultiBatchRate As String
            ' Each setting is read right after its own query, because the next Open replaces
            ' OldCn's current row. A missing key leaves the variable unassigned.
            If Not OldCn.eof Then
                batchmodedesc = OldCn.fields("ValueName").ToString()
            End If
            OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' 
 ")
            If Not OldCn.eof Then
                serialBatchYN = OldCn.fields("ValueName").ToString()
            End If
            OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'
	 as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
            If Not OldCn.eof Then
                blnMultiBatchRate = OldCn.fields("ValueName").ToString()
            End If
            ' Only batches with quantity above zero are kept. This stock list is bound to
            ' DgvStockItm before the item query overwrites OldCn's result.
            OldCn.Open("  select  distinct  s.Itemid,i.ItemCode, BatchCode ,BatchUnique,isnull(Qty,0) as Qty,
S.Mrp,S.Prate,Crate,S.SRate
 from  tblstock S inner join tblItemMaster I on I.itemID=S.ItemID
 where isnull(Qty,0)>0 
 group by S.Itemid,BatchCode,BatchUnique,Qty,S.Mrp,S.Prate,S.Crate,S.SRate,i.ItemCode
 order by S.ItemID Asc
")
            DgvStockItm.DataSource = OldCn.sqlDT
            ' The setting values have single quotes doubled before being placed inside SQL
            ' literals. BatchMode uses the first matching case. A flag of 0 with the batch-code
            ' setting '1' gives Normal. A board-rate flag of 1 gives BoardRate. An expiry item
            ' with multi-batch rates gives Multi MRP & Expiry. Other multi-rate items with flag 0
            ' give Multi MRP, and anything else is NULL. Inner joins drop items that lack a tax
            ' class, HSN, stock history, stock, manufacturer or category.
            OldCn.Open(" select distinct  i.ItemCode,i.ItemName,
c.Category,m.MnfName,i.Description,0 as BlnExpiry,
i.PLUNo,H.HSNCODE,isnull(T.CGSTTaxPer,0)+isnull(T.SGSTTaxPer,0)+isnull(T.IGSTTaxPer,0) VAT,
T.CGSTTaxPer,T.SGSTTaxPer,T.IGSTTaxPer,T.CessPer,'1' as BatchCode,isnull(s.Expiry,'1-Jan-1990') 'Expirydate',
t.RateInclusive ,t.RateInclusivePurchase, 0 as QOH,
i.MRP,i.Prate,i.ItemCRate Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5,
'' as ItemCodeUniCode,i.ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname,case when isnull(I.BLNbOARDrATE,0) =0  and '" & Replace(batchmodedesc, "'", "''") & "'='1'  then 'Normal Item Single Barcode'
when isnull(I.BLNbOARDrATE,0) =1  then 'BoardRate Product Single Barcode'
when isnull(I.BlnExpiryItem,0) =1  and '" & Replace(blnMultiBatchRate, "'", "''") & "' ='1' then 'Batch With Multi MRP & Expiry'
when '" & Replace(blnMultiBatchRate, "'", "''") & "'='1'  and isnull(I.BLNbOARDrATE,0) =0 then 'Batch With Multi MRP'
end 'BatchMode'
 from tblItemMaster  I inner join  tblTaxClass
T on T.TaxClassID=I.TaxClassID inner join tblHSNCode H on H.HSNID=I.HSNID
inner join tblStockHistory S on S.ItemID=i.ItemID
inner join tblstock stk on stk.ItemID=i.ItemID
inner join tblManufacturers m on m.MnfID=i.MnfID inner join tblCategories C on C.CategoryID=i.CategoryID ")

            pbTemp.Value = 40
            lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
            Application.DoEvents()
            dgvExcel.DataSource = OldCn.sqlDT
            pbTemp.Value = 50
            ValidateItemsERP54()
            Return True
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' For the Ledger type, loads ledgers straight into dgvExcel with no validation step, and
    ''' progress stays at 20. For items, it reads stock and item rows much as ImportFromStdERP does,
    ''' then calls ValidateItemstd54Pro. Both branches return True when nothing throws.
    ''' </summary>
    Private Function ImportFromPRO() As Boolean
        Try
            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            End If
            pbTemp.Value = 0
            pbTemp.Maximum = 100
            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()
            If ComboBoxDCS1.Text = "Ledger" Then
                ' The opening balance comes from CurrentBalance. The unicode and bank columns are
                ' empty strings because the template expects them.
                OldCn.Open("SELECT         LName, LAliasName, GroupName,CurrentBalance as  OpBalance, Address, Phone,
 Email, MobileNo,
 StateID as StateCode, CurrentBalance, 
'' LedgerNameUnicode, '' LedgerAliasNameUnicode, 
						'' BankAccountNo, '' BankIFSCCode,Fax As GSTNO       FROM       tblLedger where AccountGroupID in(10,11)
group by 
   LName, LAliasName, GroupName, OpBalance, Address, Phone,
 Email, MobileNo,
 
 StateID, CurrentBalance, 
Fax
order by LName")
                dgvExcel.DataSource = OldCn.sqlDT
            Else
                ' The connection string is built from the typed server and the stored data string
                ' of the selected company entry.
                OldConnectionString = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & cmbCompany.ItemDataString(cmbCompany.SelectedIndex) & ";User ID=sa;Password=YOUR_PASSWORD"
                ' Writes to the source database before reading. Items with a null or zero HSN ID
                ' get -1, and the item query then reports HSNCODE as -1 for them.
                OldCn.Execute("Update   tblitemmaster set hsnid='-1' where isnull(hsnid,0)=0")
                ' Commas, apostrophes and percent signs are stripped from item codes here and in
                ' the item query, so codes in the two grids still match. BatchCode also stands in
                ' for BatchUnique.
                OldCn.Open("  
 select  distinct  s.Itemid,REPLACE(REPLACE(REPLACE(i.ItemCode, ',', ''), '''', ''), '%', '') AS ItemCode , BatchCode ,BatchCode as BatchUnique,isnull(Qty,0) as Qty,
S.Mrp,S.Prate,Crate,S.SRate
 from  tblstock S inner join tblItemMaster I on I.itemID=S.ItemID
group by S.Itemid,BatchCode,Qty,S.Mrp,S.Prate,S.Crate,S.SRate,i.ItemCode
 order by S.ItemID Asc
")
                DgvStockItm.DataSource = OldCn.sqlDT
                OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'batchWiSinlMRPR' as BatchmodeType from tblAppSettings where KeyName='BLNBATCHCODE' 
 ")
                Dim batchmodedesc, serialBatchYN, blnMultiBatchRate As String
                If Not OldCn.eof Then
                    batchmodedesc = OldCn.fields("ValueName").ToString()
                End If
                OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' 
 ")
                If Not OldCn.eof Then
                    serialBatchYN = OldCn.fields("ValueName").ToString()
                End If
                OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'
	 as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
                If Not OldCn.eof Then
                    blnMultiBatchRate = OldCn.fields("ValueName").ToString()
                End If
                ' A blank or null manufacturer becomes '<NONE>'. VAT is CGST plus SGST from the
                ' HSN table, and QOH sums stock quantity across joined rows. Because '1' = '1'
                ' always holds, every item whose board-rate flag is null or 0 is marked Normal
                ' Item Single Barcode, and flag 1 is marked BoardRate.
                OldCn.Open(" SELECT
    REPLACE(REPLACE(REPLACE(i.ItemCode, ',', ''), '''', ''), '%', '') AS ItemCode,
    REPLACE(REPLACE(REPLACE(i.ItemName, ',', ''), '''', ''), '%', '') AS ItemName,
 REPLACE(REPLACE(REPLACE( c.Category, ',', ''), '''', ''), '%', '')  as Category,
    CASE
        WHEN i.Manufacturer = '' OR i.Manufacturer IS NULL THEN '<NONE>'
        ELSE ISNULL(REPLACE(REPLACE(REPLACE( i.Manufacturer, ',', ''), '''', ''), '%', '') , '<NONE>')
    END AS MnfName,
    i.Description,
    0 AS BlnExpiry,
    i.PLUNo,
    isnull(H.HSNCODE,-1) as HSNCODE,
    ISNULL(H.CGSTTaxPer, 0) + ISNULL(H.SGSTTaxPer, 0) AS VAT,
    ISNULL(H.CGSTTaxPer, 0) AS CGSTTaxPer,
    ISNULL(H.SGSTTaxPer, 0) AS SGSTTaxPer,
    ISNULL(H.IGSTTaxPer, 0) AS IGSTTaxPer,
    H.CessPer,
    ISNULL(stk.BatchCode, 1) AS BatchCode,
    '1-Jan-1990' AS Expirydate,
    I.RateInclusive,
    I.RateInclusivePurchase,
    SUM(ISNULL(stk.Qty, 0)) AS QOH,
    i.MRP,
    0 AS Prate,
    0 AS Crate,
    i.SRate AS Srate1,
    0 AS Srate2,
    0 AS Srate3,
    0 AS Srate4,
    0 AS Srate5,
    '' AS ItemCodeUniCode,
    '' AS ItemNameUniCode,
    i.Rack,
    ISNULL(i.Unit, '') AS unit,
    '<Main>' AS ccname,
    CASE
        WHEN ISNULL(I.BLNbOARDrATE, 0) = 0 AND '1' = '1' THEN 'Normal Item Single Barcode'
        WHEN ISNULL(I.BLNbOARDrATE, 0) = 1 THEN 'BoardRate Product Single Barcode'
        WHEN '1' IN (SELECT ValueName FROM tblAppSettings WHERE KeyName IN ('BLNMultiBatchRates')) THEN 'Batch With Multi MRP'
        -- ELSE 'Normal Item Single Barcode'
    END AS BatchMode
FROM tblItemMaster I
left JOIN tblItemRates T ON T.ItemID = I.ItemID
LEFT JOIN tblHSNCode H ON H.HSNID = I.HSNID
LEFT JOIN tblStockHistory S ON S.ItemID = i.ItemID
LEFT JOIN tblstock stk ON stk.ItemID = i.ItemID
LEFT JOIN tblCategories C ON C.CategoryID = i.CategoryID
GROUP BY
    i.ItemCode,
    i.ItemName,
    c.Category,
    i.Manufacturer,
    i.Description,
    i.PLUNo,
    H.HSNCODE,
    H.CGSTTaxPer,
    H.SGSTTaxPer,
    H.IGSTTaxPer,
    H.CessPer,
    stk.BatchCode,
    I.RateInclusive,
    I.RateInclusivePurchase,
    i.MRP,
    i.SRate,
    i.Rack,
    i.Unit,
    I.BLNbOARDrATE;")
                pbTemp.Value = 40
                lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
                Application.DoEvents()
                dgvExcel.DataSource = OldCn.sqlDT
                pbTemp.Value = 50
                ValidateItemstd54Pro()
            End If
            Return True
        Catch ex As Exception
            AddLog(ex.Message, True)
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function


End Class
