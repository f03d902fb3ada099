' Rebuilds per-computer report tables of current stock per item batch and cost centre, summed from
' MyStockHistory up to a cutoff date. Each function follows the same order: build the table name
' from a prefix plus DCSApp.StrComputerNameForReports, drop a view holding that name, pick the
' cutoff date, prepare the table, then compose an INSERT ... SELECT that groups movements into net
' quantity, weighted average cost rate and value. The variants add HSN code and IGST rate, last
' supplier and manufacturer, or HSN code with combined CGST and SGST rate. Callers get the table
' name, or an empty string after a warning box.
Imports System.Data.SqlClient
Partial Module mdlReports
    'Must call clsApp.CreateMyStockTable before calling CreateAutoView, otherwise the function will quite as the table for views does not exists
    Public Function CreateAutoViewCurrentStock(Optional ByVal UptoDate As DateTime = #12:00:00 AM#) As String
        ' Prepares the HSN-and-IGST variant. If the table already exists its rows are deleted and
        ' its definition kept; otherwise it is created. The insert statement is composed into
        ' AfterInsert at the end.
        Try


            Dim oDb As New sqlControl
            Dim strViewName, bRet As String
            ' Suffixing the computer name gives each workstation its own table, so reports run
            ' from two machines at once do not overwrite each other's rows.
            strViewName = "VWCurrentStockReport_" + DCSApp.StrComputerNameForReports
            Dim AfterInsert As String = ""
            Dim Ds As New sqlControl

            Ds = New sqlControl
            ' The name may still belong to a view. SQL Server does not allow a table and a view
            ' with the same name in one schema, so the view is dropped before the table steps
            ' below.
            Ds.Open("select 1 as Found from sys.views where Name = '" & strViewName & "'")
            If Ds.RecordCount = 1 AndAlso Ds.Item("Found") = 1 Then
                Ds.Execute("Drop View " & strViewName)
            End If
            Dim udate As DateTime
            ' A literal holding only a time means the default DateTime value, which marks "no date
            ' passed". In that case the application date is the cutoff; any other value is used as
            ' given.
            If UptoDate = #12:00:00 AM# Then
                udate = DCSApp.AppDate
            Else
                udate = UptoDate
            End If

            Try
                Ds.ShowExceptionAutomatically = False
                Try
                    Dim DoInsert As Boolean = False
                    Ds = New sqlControl
                    Ds.Open("select 1 as Found from sys.tables where Name = '" & strViewName & "'")
                    ' At least one row came back, so a table with this name exists.
                    If Not Ds.RecordCount < 1 Then
                        If Ds.Item("Found") = 1 Then
                            ' Deleting rows instead of dropping keeps the existing column layout.
                            ' DoInsert then skips the create statement, so a change to the column
                            ' list below only reaches workstations whose table does not exist yet.
                            Ds.Execute("Delete From " & strViewName & " ")
                            DoInsert = True
                        End If
                    End If
                    If Not DoInsert Then
                        ' The insert has no column list, so the SELECT columns fill these columns
                        ' by position. Keep the two lists in the same order and count when adding
                        ' a column.
                        Ds.Execute("create table " & strViewName & " (OpenType varchar(500), CID numeric, departmentid numeric, MNFID numeric, PGID numeric, ProductType varchar(200), department varchar(500), ItemId numeric, ItemCode varchar(500),Itemname varchar(500),Srate1 float,Srate2 float,Srate3 float,Srate4 float,Srate5 float,MRP float,basebatchunique varchar(500), batchcode varchar(500), ccid numeric, CostCentre varchar(500), PurchaseRate float, TotalQty float, WeightedAverageCostRate float, vALUE float,itemstockid NUMERIC,Unit varchar(100) , HSNCODE varchar(100) , TaxPer float)")

                    End If
                Catch ex As Exception
                End Try
            Catch ex As Exception

            End Try


            Try
                ' Groups MyStockHistory rows up to and including udate by item, batch, cost centre
                ' and the other listed columns. Example: in 10 and out 4 at BaseWACrate 5 gives
                ' TotalQty 6, value 50 - 20 = 30 and WeightedAverageCostRate 30 / 6 = 5. A zero
                ' quantity divisor is replaced by 1 and the value by 0. HAVING drops groups whose
                ' net quantity rounds to zero at three decimals, such as 5.0004 in and 5 out.
                ' Inner joins to tblHSNCode and tblTaxClass leave out items with no HSN record.
                AfterInsert = " Insert Into " & strViewName & " Select DISTINCT 'Stock' as OpenType ,  " &
                    "TblItemmaster.CategoryId as CID ,tbldepartment.departmentid as departmentid," &
                    "tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ," &
                    " tbldepartment.department,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3," &
                    "Srate4,Srate5,tblItemstock.MRP,   basebatchunique as BaseBatch , tblitemstock.batchcode , " &
                    "MyStockHistory.ccid, CCName as CostCentre ,tblitemstock.prate as PurchaseRate , " &
                    "round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) as TotalQty  , " &
                    "(sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyout,0),3) * " &
                    "round(Isnull(BaseWACrate,0),3)))/(case when (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3)))=0 then 1 " &
                    "else (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3))) end) AS WeightedAverageCostRate,   " &
                    "(case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else  " &
                    "sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * " &
                    "round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE], " &
                    "itemstockid,tblitemmaster.Unit as unit , HSNCODE , IGSTTaxPer  " &
                    "   from MyStockHistory inner join tblitemmaster on  isnull(tblitemmaster.activestatus,1)=1 and" &
                    " tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid =" &
                    " MyStockHistory.ccid inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and" &
                    " MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.activestatus=1 and" &
                    " tblitemstock.uNITid = 0  and MyStockHistory.vchdate < = '" & udate & "' inner join tbldepartment on " &
                    "tbldepartment.departmentid=tblitemmaster.departmentid inner join tblHSNCode on tblitemmaster.HSNID =" &
                    " tblHSNCode.HSNID " &
                    "inner join tblTaxClass on tblTaxClass.TaxClassID = tblHSNCode.TaxClassID " &
                    "	WHERE  Isnull(tblitemmaster.activestatus, 1) = 1" &
                    " AND tblitemstock.activestatus = 1   group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ," &
                    "tblitemmaster.ProductType ,   TblItemmaster.ItemId, tbldepartment.department, ItemCode ,Itemname ,Srate1,Srate2,Srate3," &
                    "Srate4,Srate5, tblItemstock.mrp,  basebatchunique  ,tblitemstock.BatchCode, MyStockHistory.ccid, CCName,tbldepartment.departmentid," &
                    " tblitemstock.prate,ITEMSTOCKID ,tblitemmaster.Unit,HSNCODE , IGSTTaxPer  " &
                    "  having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0 "
            Catch ex As Exception

            End Try
            ' The name is returned even when the table steps failed inside the inner handlers,
            ' because those handlers swallow the error.
            Return strViewName
        Catch ex As Exception
            ' Only errors outside the inner handlers reach here, such as a failure of the view
            ' lookup or drop. The empty return tells the caller there is no table to read.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Prepares the supplier-wise variant. This variant always drops and recreates the table. The
    ''' composed insert runs here only when blnsfterselect is False.
    ''' </summary>
    Public Function CreateAutoViewCurrentStockSupplierwise(Optional ByVal UptoDate As DateTime = #12:00:00 AM#, Optional blnsfterselect As Boolean = True) As String
        Try


            Dim oDb As New sqlControl
            Dim strViewName, bRet As String
            ' The prefix differs from the other variants, so all three tables can exist side by
            ' side for one computer.
            strViewName = "VWCurrentStockReportSupplierwise_" + DCSApp.StrComputerNameForReports
            Dim AfterInsert As String = ""
            Dim Ds As New sqlControl

            Ds = New sqlControl
            Ds.Open("select 1 as Found from sys.views where Name = '" & strViewName & "'")
            If Ds.RecordCount = 1 AndAlso Ds.Item("Found") = 1 Then
                Ds.Execute("Drop View " & strViewName)
            End If
            Dim udate As DateTime
            ' The default DateTime value again stands for "use DCSApp.AppDate".
            If UptoDate = #12:00:00 AM# Then
                udate = DCSApp.AppDate
            Else
                udate = UptoDate
            End If

            Try
                Ds.ShowExceptionAutomatically = False
                Try
                    Dim DoInsert As Boolean = False
                    Ds = New sqlControl
                    Ds.Open("select 1 as Found from sys.tables where Name = '" & strViewName & "'")
                    If Not Ds.RecordCount < 1 Then
                        If Ds.Item("Found") = 1 Then
                            ' An existing table is dropped rather than emptied. The create below
                            ' then runs in every case, so each call starts with the current column
                            ' layout.
                            Ds.Execute("drop table " & strViewName & " ")
                            DoInsert = True
                        End If
                    End If
                    ' Column order must match the SELECT below by position. mnfname follows MNFID,
                    ' and LAliasName and address come last, matching tblLedger.LAliasName and
                    ' tblLedger.Address.
                    Ds.Execute("create table " & strViewName & " (OpenType varchar(500), CID numeric, departmentid numeric, MNFID numeric,mnfname varchar(100), PGID numeric, ProductType varchar(200), department varchar(500), ItemId numeric, ItemCode varchar(500),Itemname varchar(500),Srate1 float,Srate2 float,Srate3 float,Srate4 float,Srate5 float,MRP float,basebatch varchar(500), batchcode varchar(500), ccid numeric, CostCentre varchar(500), PurchaseRate float, TotalQty float, WeightedAverageCostRate float, vALUE float,itemstockid NUMERIC,LAliasName varchar(100),address varchar(250))")
                Catch ex As Exception

                End Try

            Catch ex As Exception

            End Try


            Try
                ' tblLedger is joined on the stock row's LastSupplierID and tblManufacturer on the
                ' item's MNFID. Both are left joins, so stock with no supplier or manufacturer
                ' still appears, with null name and address columns. The quantity, rate and value
                ' formulas and the non-zero HAVING rule match the first variant.
                AfterInsert = " Insert Into " & strViewName & " Select DISTINCT 'Stock' as OpenType ,  " &
                    "TblItemmaster.CategoryId as CID ,tbldepartment.departmentid as departmentid," & vbCrLf &
                    "tblitemmaster.MNFID as MNFID,mnfname,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ," & vbCrLf &
                    "tbldepartment.department,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3," &
                    "Srate4,Srate5," & vbCrLf &
                    "tblItemstock.MRP,   basebatchunique as BaseBatch , tblitemstock.batchcode , MyStockHistory.ccid, " & vbCrLf &
                    "CCName as CostCentre ,tblitemstock.prate as PurchaseRate , " & vbCrLf &
                    "round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) as TotalQty  ," & vbCrLf &
                    "(sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) -" & vbCrLf &
                    "Sum(round(isnull(TotalPieceQtyout,0),3) * round(Isnull(BaseWACrate,0),3)))/" & vbCrLf &
                    "(case when (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3)))=0 then 1" & vbCrLf &
                    "else (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3))) end) AS WeightedAverageCostRate," & vbCrLf &
                    "(case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else " & vbCrLf &
                    "sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) " & vbCrLf &
                    "- Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]," & vbCrLf &
                    "itemstockid ,tblLedger.LAliasName ,tblLedger.Address     from MyStockHistory inner join tblitemmaster on  isnull(tblitemmaster.activestatus,1)=1 and" & vbCrLf &
                    "tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid " & vbCrLf &
                    "inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and " & vbCrLf &
                    "MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.activestatus=1 and " & vbCrLf &
                    "tblitemstock.uNITid = 0  and MyStockHistory.vchdate < = '" & udate & "'   inner join tbldepartment " & vbCrLf &
                    "on tbldepartment.departmentid=tblitemmaster.departmentid " & vbCrLf &
                    "left join tblLedger on tblLedger.LID =tblitemstock.LastSupplierID " & vbCrLf &
                    "left join tblManufacturer on tblItemMaster.MNFID =tblManufacturer.MnfID " & vbCrLf &
                    "WHERE  Isnull(tblitemmaster.activestatus, 1) = 1 " & vbCrLf &
                    "AND tblitemstock.activestatus = 1   group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ," & vbCrLf &
                    "tblitemmaster.ProductType ,   TblItemmaster.ItemId, tbldepartment.department, ItemCode ,Itemname ,Srate1,Srate2,Srate3," & vbCrLf &
                    "Srate4,Srate5, tblItemstock.mrp,  basebatchunique  ,tblitemstock.BatchCode, MyStockHistory.ccid, CCName," & vbCrLf &
                    "tbldepartment.departmentid, tblitemstock.prate,ITEMSTOCKID,tblLedger.LAliasName ,tblLedger.Address,mnfname    having  round(sum(isnull(TotalPieceQtyIn,0 )) " & vbCrLf &
                    "- sum(isnull(totalPieceQtyOut,0)),3) <>0"

                ' With the default True the statement is not run here, and the freshly created
                ' table holds no rows when this function returns. False fills the table through
                ' oDb, and any SQL error is swallowed by the handler below.
                If blnsfterselect = False Then oDb.Execute(AfterInsert)
            Catch ex As Exception

            End Try
            ' Returned whether or not the insert ran or succeeded.
            Return strViewName
        Catch ex As Exception
            ' Shown only for errors outside the inner handlers. The caption comes from
            ' My.Settings.MainProductName.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Prepares the HSN-wise variant. Like the supplier-wise version, it drops and recreates the
    ''' table on every call and runs the insert only when blnAfterSelect is False.
    ''' </summary>
    Public Function CreateAutoViewCurrentStockhsnwise(Optional ByVal UptoDate As DateTime = #12:00:00 AM#, Optional blnAfterSelect As Boolean = True) As String
        Try


            Dim oDb As New sqlControl
            Dim strViewName, bRet As String
            strViewName = "VWCurrentStockReporthsnwise_" + DCSApp.StrComputerNameForReports
            Dim AfterInsert As String = ""
            Dim Ds As New sqlControl

            Ds = New sqlControl
            Ds.Open("select 1 as Found from sys.views where Name = '" & strViewName & "'")
            If Ds.RecordCount = 1 AndAlso Ds.Item("Found") = 1 Then
                Ds.Execute("Drop View " & strViewName)
            End If
            Dim udate As DateTime
            If UptoDate = #12:00:00 AM# Then
                udate = DCSApp.AppDate
            Else
                udate = UptoDate
            End If

            Try
                Ds.ShowExceptionAutomatically = False
                Try
                    Dim DoInsert As Boolean = False
                    Ds = New sqlControl
                    ' A matching row means a table of this name exists and is dropped before the
                    ' unconditional create below.
                    Ds.Open("select 1 as Found from sys.tables where Name = '" & strViewName & "'")
                    If Not Ds.RecordCount < 1 Then
                        If Ds.Item("Found") = 1 Then
                            Ds.Execute("drop table " & strViewName & " ")
                        End If
                    End If
                    ' The last three columns receive tblHSNCode.HSNID, HSNCODE and the summed tax
                    ' rate, in that order. taxpercent is stored as text.
                    Ds.Execute("create table " & strViewName & " (OpenType varchar(500), CID numeric, departmentid numeric, MNFID numeric, PGID numeric, ProductType varchar(200), department varchar(500), ItemId numeric, ItemCode varchar(500),Itemname varchar(500),Srate1 float,Srate2 float,Srate3 float,Srate4 float,Srate5 float,MRP float,basebatchunique varchar(500), batchcode varchar(500), ccid numeric, CostCentre varchar(500), PurchaseRate float, TotalQty float, WeightedAverageCostRate float, vALUE float,itemstockid NUMERIC,hsnid int,hsncode varchar(15),taxpercent varchar(5))")
                Catch ex As Exception

                End Try

            Catch ex As Exception

            End Try


            Try

                ' Inner joins to tblHSNCode and tblTaxClass leave out items with no HSN record.
                ' The tax rate columns are not in GROUP BY, so each is wrapped in avg. Within one
                ' HSN group all rows share one tax class, so avg returns that class's rate. For
                ' example, CGST 9 and SGST 9 give taxpercent 18.
                AfterInsert = " insert into " & strViewName & "  " &
                    " Select DISTINCT 'Stock' as OpenType ,  " &
                    "TblItemmaster.CategoryId as CID ,tbldepartment.departmentid as departmentid," &
                    "" & vbCrLf & " tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ," & vbCrLf & " tbldepartment.department," &
                    "  " &
                    " TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3," &
                    "Srate4,Srate5," & vbCrLf &
                    " tblItemstock.MRP,   basebatchunique as BaseBatch , tblitemstock.batchcode , " &
                    "MyStockHistory.ccid, CCName as CostCentre ," & vbCrLf &
                    " tblitemstock.prate as PurchaseRate ," & vbCrLf &
                    " round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) as TotalQty  , " & vbCrLf &
                    " (sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) - " & vbCrLf &
                    " Sum(round(isnull(TotalPieceQtyout,0),3) * round(Isnull(BaseWACrate,0),3)))/" & vbCrLf &
                    " (case when (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3)))=0 then 1" & vbCrLf &
                    " else (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3))) end) AS WeightedAverageCostRate, " &
                    " " & vbCrLf &
                    " (case when ( round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) = 0 ) then 0 else " & vbCrLf &
                    " sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) -" & vbCrLf &
                    " Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]," & vbCrLf &
                    " itemstockid,tblHSNCode.HSNID ,tblHSNCode.HSNCODE," & vbCrLf &
                    "avg( tblTaxClass.CGSTTaxPer)+avg(tblTaxClass.SGSTTaxPer) as taxpercent" &
                    " from MyStockHistory inner join tblitemmaster on  isnull(tblitemmaster.activestatus,1)=1 " & vbCrLf &
                    " and tblitemmaster.ItemId = MyStockHistory.ItemId inner join tblcostcentre on tblcostcentre.ccid =" & vbCrLf &
                    " MyStockHistory.ccid inner join tblHSNCode on tblItemMaster.HSNID=tblHSNCode.HSNID" & vbCrLf &
                    " inner join tblTaxClass on tblHSNCode.TaxClassID =tblTaxClass.TaxClassID " & vbCrLf &
                    " inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and" & vbCrLf &
                    " MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.activestatus=1 and" & vbCrLf &
                    " tblitemstock.uNITid = 0  and MyStockHistory.vchdate < = '" & udate & "' inner join tbldepartment on " & vbCrLf &
                    " tbldepartment.departmentid=tblitemmaster.departmentid " &
                    "	WHERE  Isnull(tblitemmaster.activestatus, 1) = 1" & vbCrLf &
                    " AND tblitemstock.activestatus = 1   group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ," & vbCrLf &
                    " tblitemmaster.ProductType ,   TblItemmaster.ItemId, tbldepartment.department, ItemCode ,Itemname ," & vbCrLf &
                    " Srate1,Srate2,Srate3,Srate4,Srate5, tblItemstock.mrp,  basebatchunique  ,tblitemstock.BatchCode," & vbCrLf &
                    " MyStockHistory.ccid, CCName,tbldepartment.departmentid, tblitemstock.prate,ITEMSTOCKID   " & vbCrLf &
                    " ,tblHSNCode.HSNID ,tblHSNCode.HSNCODE  " & vbCrLf &
                    " having  round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) <>0  "

                ' Runs the composed insert only on request. Otherwise the empty table's name is
                ' all the caller receives.
                If blnAfterSelect = False Then oDb.Execute(AfterInsert)
            Catch ex As Exception

            End Try
            ' Returned even if table creation or the insert failed silently above.
            Return strViewName
        Catch ex As Exception
            ' The empty string signals failure to callers that test the returned name.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function

End Module
