' Runs a data-migration wizard form. Next and Previous step through the pages with MoveForward and
' MoveBackward. A server or client-ID change calls ClearCompany. Excel templates for items or
' ledgers are built by passing a SQL query and its key field to ExportToExcel or
' ExportToExcelLedger. The import functions either migrate a chosen Excel file or query a source
' company through OldCn, bind the rows to dgvExcel, and pass control to a validation routine.
' OldCn runs several queries one after another, and each result is bound to a grid right after its
' query and before the next Open call.
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Partial Public Class frmDataMigration1
    Inherits System.Windows.Forms.Form

   Private Sub TextBoxDCS1_TextChanged(sender As Object, e As EventArgs) Handles txtExcelFile.TextChanged

    End Sub

    Private Sub frmDataMigration_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub


    ''' <summary>
    ''' Closing the form also closes the log writer if one was opened. Close runs before Dispose, so
    ''' buffered log text is written out before the stream is released.
    ''' </summary>
    Private Sub frmDataMigration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If objStreamWriter IsNot Nothing Then
            objStreamWriter.Close()
            objStreamWriter.Dispose()
      End If
   End Sub

    ''' <summary>
    ''' Pressing Escape disposes the form instead of closing it normally. The form only sees this
    ''' key ahead of its focused controls when KeyPreview is enabled.
    ''' </summary>
    Private Sub frmDataMigration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            End If
    End Sub

   ''' <summary>
   ''' Builds the log path inside the application's startup folder and makes sure the file exists.
   ''' It returns True if the file was already there or was just created. It returns False if
   ''' creation did not produce a file or if anything threw, including an empty startup path, which
   ''' makes the Substring call fail.
   ''' </summary>
   Private Function CreateLogFile() As Boolean
      Try

         LogFileName = "PelmemexNexeraErrorLog.txt"
         ' A separator is added only when the startup path does not already end in a backslash, so
         ' the path never gets a doubled separator.
         If Application.StartupPath.Substring(Application.StartupPath.Length - 1, 1) = "\" Then
            LogFileName = Application.StartupPath & LogFileName
         Else
            LogFileName = Application.StartupPath & "\" & LogFileName
         End If

         If System.IO.File.Exists(LogFileName) Then Return True
         ' File.Create returns an open stream. Closing it at once leaves no handle on the file, so
         ' a later writer can open it.
         System.IO.File.Create(LogFileName).Close()
         If System.IO.File.Exists(LogFileName) Then Return True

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
    ''' Clicking a cell and clicking a cell's content both reapply the default styling to the
    ''' migration-type grid.
    ''' </summary>
    Private Sub dgvMigrationType_CellClick1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMigrationType.CellClick
        SetDefaultMigrationCellStyle()

    End Sub

    Private Sub dgvMigrationType_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMigrationType.CellContentClick
        SetDefaultMigrationCellStyle()
    End Sub

   Private Sub tgsAmendData_CheckedChanged(sender As Object, e As EventArgs) Handles tgsAmendData.CheckedChanged

   End Sub

   ''' <summary>
   ''' Previous is enabled after every forward step, because there is now a page to go back to.
   ''' </summary>
   Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
      MoveForward()

      btnPrevious.Enabled = True

    End Sub

    ''' <summary>
    ''' Changing the server invalidates the company chosen for the old connection, so the company
    ''' selection is cleared.
    ''' </summary>
    Private Sub cmbServer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServer.SelectedIndexChanged
        ClearCompany()
    End Sub

    Private Sub cmbCompany_Click(sender As Object, e As EventArgs) Handles cmbCompany.Click

    End Sub

    ''' <summary>
    ''' Changing the client ID clears the company selection in the same way as changing the server.
    ''' </summary>
    Private Sub txtClientID_TextChanged(sender As Object, e As EventArgs) Handles txtClientID.TextChanged
        ClearCompany()
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        MoveBackward()

        btnNext.Enabled = True
    End Sub


   ''' <summary>
   ''' Exports an empty or filled template for the selected Excel type. The literal "Select" is the
   ''' placeholder meaning no type has been chosen. Both SelectedText and Text are checked, so a
   ''' typed entry matches as well as a picked one.
   ''' </summary>
   Private Sub btnExceltemplate_Click(sender As Object, e As EventArgs) Handles btnExceltemplate.Click
      Try
         If ComboBoxDCS1.Text = "Select" Then
            MessageBox.Show("Please select Excel Type", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Else
            If ComboBoxDCS1.SelectedText = "Item" Or ComboBoxDCS1.Text = "Item" Then

               Dim selectString As String = ""
               Dim fieldtxtCheck As String = ""
               Dim primaryFld As String = ""
               Dim sortFld As String = ""

               ' QOH is total pieces in minus total pieces out, summed over history rows that
               ' match on both item and batch. For example, history rows in 10 and 5 with one row
               ' out 4 give QOH 11. Grouping by all item columns yields one row per item and batch
               ' combination. Because the join is inner, an item with no history row does not
               ' appear.
               selectString = "SELECT i.ItemCode,i.ItemName,i.Category,i.MnfName,i.Description,isnull(i.BlnExpiry,0) as BlnExpiry,i.PLUNo,i.HSNCODE,i.VAT,i.CGSTTaxPer,i.SGSTTaxPer,i.IGSTTaxPer,i.CessPer,i.BatchCode,i.Expirydate,i.RateInclusive,i.RateInclusivePurchase, sum(h.TotalPieceQtyIn)-sum(h.TotalPieceQtyOut) as QOH,i.MRP,i.Prate,i.Crate,i.Srate1,i.Srate2,i.Srate3,i.Srate4,i.Srate5,i.ItemCodeUniCode,i.ItemNameUniCode,i.Rack,i.Unit,'<Main>' as ccname,i.BatchMode 
                    FROM vwItemList as i, tblItemHistory as h 
                    where i.itemid=h.ItemID and i.BatchUnique = h.BatchUnique 
                    group by i.ItemCode,i.ItemName,i.Category,i.MnfName,i.Description,i.BlnExpiry,i.PLUNo,i.HSNCODE,i.VAT,i.CGSTTaxPer,i.SGSTTaxPer,i.IGSTTaxPer,i.CessPer,i.BatchCode,i.Expirydate,i.RateInclusive,i.RateInclusivePurchase, i.MRP,i.Prate,i.Crate,i.Srate1,i.Srate2,i.Srate3,i.Srate4,i.Srate5,i.ItemCodeUniCode,i.ItemNameUniCode,i.Rack,i.Unit,i.BatchMode 
                    order by i.ItemCode"
               ' The check string is wrapped in commas, and the key field is ItemCode.
               fieldtxtCheck = ",ItemCode,"
               sortFld = "ItemCode"
               primaryFld = "ItemCode"
               ExportToExcel("migrateDATA", selectString, fieldtxtCheck, primaryFld, primaryFld)
            ElseIf ComboBoxDCS1.SelectedText = "Ledger" Or ComboBoxDCS1.Text = "Ledger" Then
               Dim selectString As String = ""
               Dim fieldtxtCheck As String = ""
               Dim primaryFld As String = ""
               Dim sortFld As String = ""

               ' Only ledgers in account groups 10 and 11 are exported, ordered by name. The Fax
               ' column is exported under the GSTNO heading, and StateID under StateCode.
               selectString = "SELECT         LName, LAliasName, GroupName, OpBalance, Address, Phone,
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
               fieldtxtCheck = ",LName,"
               sortFld = "LName"
               primaryFld = "LName"
               ExportToExcelLedger("MigrateDataLedger", selectString, fieldtxtCheck, primaryFld, primaryFld)
            End If

         End If
      Catch ex As Exception
         ' Every failure is written to the log before it is shown, so the message survives after
         ' the dialog is dismissed.
         AddLog(ex.Message, True)

         MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End Try

   End Sub
   Private Sub btnImportData_Click(sender As Object, e As EventArgs) Handles btnImportData.Click
      LoadDataFromCompany()
   End Sub
   ''' <summary>
   ''' With an empty path the migration is skipped but the function still returns True. False comes
   ''' back only when ExcelMigration throws.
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
   ''' Imports items and batches from a source company and then runs ValidateItems. The progress bar
   ''' moves to 20, 40 and 50. DoEvents after each step lets the label and bar repaint during long
   ''' queries.
   ''' </summary>
   Private Function ImportFromStd54Dubai() As Boolean

      Try

         If cmbCompany.SelectedIndex < 0 Then
            MsgBox("Please choose a company to proceed.")
            Return False
         Else
            pbTemp.Value = 0
            pbTemp.Maximum = 100
            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()

            ' Spaces are stripped from item codes. A GST percentage of 5 becomes CGST 2.5, SGST
            ' 2.5 and IGST 5. PLUNo falls back to the item id, and the expiry is a fixed date. The
            ' bit flags are turned into Yes or No. Srate1 and Srate2 come from the stock selling
            ' rate, and Srate3 to Srate5 come from MRP. The left join keeps items that have no
            ' stock row, with their quantity and rates set to zero by isnull. Items with no
            ' matching category are dropped by the WHERE join.
            OldCn.Open(" SELECT replace(ItemCode,' ','') as ItemCode,ItemName,isnull(Category,'') as Category,isnull(Manufacturer,'') as MnfName,isnull(Description,'') as Description,'No' AS BlnExpiry,isnull(PLUNo,tblitemmaster.itemid) as PLUNo,'' as HSNCODE,isnull(gstper,0) as VAT,isnull(gstper,0)/2 as CGSTTaxPer,isnull(gstper,0)/2 as SGSTTaxPer,isnull(gstper,0) as IGSTTaxPer,isnull(itemcessper,0) as CessPer,isnull(BatchCode,'') as BatchCode,'31-Dec-2050' as Expirydate,case when isnull(RateInclusive,0)=1 then 'Yes' else 'No' end as RateInclusive,case when isnull(RateInclusivePurchase,0)=1 then 'Yes' else 'No' end as RateInclusivePurchase,isnull(Qty,0) as QOH,isnull(tblstock.MRP,0) as MRP,	isnull(tblstock.Prate,0) as Prate,isnull(Crate,0) as Crate,isnull(tblstock.srate,0) as Srate1,isnull(tblstock.srate,0) as Srate2,isnull(tblstock.MRP,0) as Srate3,isnull(tblstock.MRP,0) as Srate4,isnull(tblstock.MRP,0) as Srate5, isnull(batchcodepiece,'') as batchcodepiece   FROM tblCategories , tblItemMaster left outer join tblstock on tblitemmaster.itemid=tblstock.itemid where tblItemMaster.CategoryID = tblCategories.CategoryID ORDER BY ItemCode, BatchCode, MRP ")

            pbTemp.Value = 40
            lblImportStatus.Text = "Loading " & OldCn.RecordCount & " records"
            Application.DoEvents()
            dgvExcel.DataSource = OldCn.sqlDT
            pbTemp.Value = 50


            ValidateItems()


         End If
         Return True
      Catch ex As Exception
         AddLog(ex.Message, True)

         MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Return False

      End Try

   End Function
   ''' <summary>
   ''' Reads the batch-code and multi-batch-rate settings from the source company. It then loads
   ''' stock and item rows and runs ValidateItemsERP54. Each setting is kept only when its
   ''' tblAppSettings row exists.
   ''' </summary>
   Private Function ImportFromStdERP() As Boolean
      Dim BlnBatchCode As String
      Dim blnMulti As String
      Try

         If cmbCompany.SelectedIndex < 0 Then
            MsgBox("Please choose a company to proceed.")
            Return False
         Else
            pbTemp.Value = 0
            pbTemp.Maximum = 100
            pbTemp.Value = 20
            lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
            Application.DoEvents()

            OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'batchWiSinlMRPR' as BatchmodeType from tblAppSettings where KeyName='BLNBATCHCODE' 
 ")
         If Not OldCn.eof Then
            BlnBatchCode = OldCn.fields("ValueName").ToString
         End If

         OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' 
 ")
         If Not OldCn.eof Then
               Dim Blnexpiry As String = OldCn.fields("ValueName").ToString
         End If
         OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'
	 as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
         If Not OldCn.eof Then
            blnMulti = OldCn.fields("ValueName").ToString
         End If

         ' Only batches with a positive quantity are loaded into DgvStockItm. This grid is bound
         ' before the item query replaces OldCn's result.
         OldCn.Open("  select  distinct  s.Itemid,i.ItemCode, BatchCode ,BatchUnique,isnull(Qty,0) as Qty,
S.Mrp,S.Prate,Crate,S.SRate
 from  tblstock S inner join tblItemMaster I on I.itemID=S.ItemID
 where isnull(Qty,0)>0 
 group by S.Itemid,BatchCode,BatchUnique,Qty,S.Mrp,S.Prate,S.Crate,S.SRate,i.ItemCode
 order by S.ItemID Asc
")
         DgvStockItm.DataSource = OldCn.sqlDT

            ' VAT is the sum of CGST, SGST and IGST. BatchMode takes the first CASE branch that
            ' matches. If BLNBATCHCODE is '1', a non-board-rate item is always 'Normal Item Single
            ' Barcode'. As an example, with BLNBATCHCODE '0' and multi-rates '1', a non-board
            ' expiry item becomes 'Batch With Multi MRP & Expiry'. An item matching no branch gets
            ' NULL. Quotes in the setting values are doubled so they stay inside the SQL literals.
            ' Items without a stock-history or stock row are excluded by the inner joins, and
            ' DISTINCT removes repeats caused by those joins.
            OldCn.Open(" select distinct  i.ItemCode,i.ItemName,
c.Category,m.MnfName,i.Description,0 as BlnExpiry,
i.PLUNo,H.HSNCODE,isnull(T.CGSTTaxPer,0)+isnull(T.SGSTTaxPer,0)+isnull(T.IGSTTaxPer,0) VAT,
T.CGSTTaxPer,T.SGSTTaxPer,T.IGSTTaxPer,T.CessPer,'1' as BatchCode,isnull(s.Expiry,'1-Jan-1990') 'Expirydate',
t.RateInclusive ,t.RateInclusivePurchase, 0 as QOH,
i.MRP,i.Prate,i.ItemCRate Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5,
'' as ItemCodeUniCode,i.ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname,case when isnull(I.BLNbOARDrATE,0) =0  and '" & Replace(BlnBatchCode, "'", "''") & "'='1'  then 'Normal Item Single Barcode'
when isnull(I.BLNbOARDrATE,0) =1  then 'BoardRate Product Single Barcode'
when isnull(I.BlnExpiryItem,0) =1  and '" & Replace(blnMulti, "'", "''") & "' ='1' then 'Batch With Multi MRP & Expiry'
when '" & Replace(blnMulti, "'", "''") & "'='1'  and isnull(I.BLNbOARDrATE,0) =0 then 'Batch With Multi MRP'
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


      End If
         Return True
      Catch ex As Exception
         AddLog(ex.Message, True)

         MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Return False

      End Try



   End Function
   ''' <summary>
   ''' Imports from a source company in one of two ways. With "Ledger" selected, customer and
   ''' supplier ledgers are bound straight to dgvExcel, with no validation and with progress left at
   ''' 20. Otherwise stock, settings and items are loaded and then ValidateItemstd54Pro runs.
   ''' </summary>
   Private Function ImportFromPRO() As Boolean
        Dim BlnBatchCode As String

        Dim blnMulti As String

        Try

            If cmbCompany.SelectedIndex < 0 Then
                MsgBox("Please choose a company to proceed.")
                Return False
            Else
                pbTemp.Value = 0
                pbTemp.Maximum = 100
                pbTemp.Value = 20
                lblImportStatus.Text = "Trying to fetch items and batch from " & cmbCompany.Text
                Application.DoEvents()
            If ComboBoxDCS1.Text = "Ledger" Then
               ' CurrentBalance is reported as OpBalance. The Unicode and bank columns are sent as
               ' empty strings so the column layout matches the ledger template.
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
               ' Commas, single quotes and percent signs are removed from item codes so the codes
               ' match those produced by the item query below. BatchCode is also used as
               ' BatchUnique. Unlike the ERP import, zero-quantity batches are included here.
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
               If Not OldCn.eof Then
                  BlnBatchCode = OldCn.fields("ValueName").ToString
               End If

               OldCn.Open(" 
 SELECT isnull(ValueName,0) as ValueName,'BLNEXPIRY' as BatchmodeType from tblAppSettings where KeyName='BLNEXPIRY' 
 ")
               If Not OldCn.eof Then
                  Dim Blnexpiry As String = OldCn.fields("ValueName").ToString
               End If
               OldCn.Open("   SELECT isnull(ValueName,0) as ValueName,'BLNMultiBatchRates'
	 as BatchmodeType from tblAppSettings where KeyName='BLNMultiBatchRates'  ")
               If Not OldCn.eof Then
                  blnMulti = OldCn.fields("ValueName").ToString
               End If

               ' Item codes and names are cleaned the same way as the stock query. An empty
               ' manufacturer becomes '<NONE>'. VAT is CGST plus SGST taken from the HSN row.
               ' Purchase and cost rates are zero, and the expiry is fixed. A missing stock batch
               ' code becomes 1. The third BatchMode branch tests whether the value read earlier
               ' appears among the stored BLNMultiBatchRates values.
               OldCn.Open(" select distinct  REPLACE(REPLACE(REPLACE(i.ItemCode, ',', ''), '''', ''), '%', '') AS ItemCode  ,
REPLACE(REPLACE(REPLACE(i.ItemName, ',', ''), '''', ''), '%', '') AS ItemName, 
c.Category,case when i.Manufacturer='' or i.Manufacturer=null then
'<NONE>'
else
isnull(i.Manufacturer,'<NONE>') 
end as MnfName,i.Description,0 as BlnExpiry,
i.PLUNo,H.HSNCODE,isnull(H.CGSTTaxPer,0)+isnull(H.SGSTTaxPer,0) VAT,
H.CGSTTaxPer,H.SGSTTaxPer,H.IGSTTaxPer,H.CessPer,isnull(stk.BatchCode,1) as  BatchCode,'1-Jan-1990' 'Expirydate',
I.RateInclusive ,I.RateInclusivePurchase, isnull(stk.Qty,0)  as QOH, 
i.MRP,0 as Prate, 0 as Crate,i.SRate Srate1,0 Srate2,0 Srate3,0 Srate4,0 Srate5,
'' as ItemCodeUniCode,'' as ItemNameUniCode,i.Rack,isnull(i.Unit,'') as unit,'<Main>' as ccname,
case when isnull(I.BLNbOARDrATE,0) =0  and '" & Replace(BlnBatchCode, "'", "''") & "'='1'  then 'Normal Item Single Barcode'
when isnull(I.BLNbOARDrATE,0) =1  then 'BoardRate Product Single Barcode'
when '" & Replace(blnMulti, "'", "''") & "' in (select ValueName from  tblAppSettings    where KeyName in('BLNMultiBatchRates'))  then 'Batch With Multi MRP'
--else 'Normal Item Single Barcode'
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


               ValidateItemstd54Pro()

            End If

            End If
            ' Both branches return True once their rows are bound. Only an exception leads to the
            ' logged-and-shown path that returns False.
            Return True
        Catch ex As Exception
            AddLog(ex.Message, True)

            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False

        End Try



    End Function

End Class
