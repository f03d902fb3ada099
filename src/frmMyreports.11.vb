' Builds SQL Server views that callers can query for stock on hand, expiring stock, stock ageing,
' ledger balances and one party's transactions. Each Create function follows the same order. It
' forms a view name from a fixed prefix plus DCSApp.StrComputerNameForReports and looks that name
' up in sys.views. It drops the view if it is found, runs a CREATE VIEW and returns the name. The
' caller's dates and IDs are converted to text inside the view body, so a view reflects them only
' until the next call recreates it. Stock and party functions catch errors, show a warning box and
' return Nothing, while the account-group ledger function discards errors silently.
Imports System.Data.SqlClient
Imports PJLControls.frmCalendar
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports BarcodeFree.Barcode5of9
Imports Tulpep.NotificationWindow
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports MessagingToolkit.QRCode.Codec
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recreates the stock-on-hand view as at DtpDate and returns its name. The view has one row
    ''' per item, batch, MRP, department and cost centre whose net quantity is not zero.
    ''' </summary>
    Function CreateAutoViewDateWithoutUnit(ByVal DtpDate As Date) As String
        Try
            ' ObjRcd below does the lookup and drop, and ObjQuery runs the create.
            Dim ObjQuery As New sqlControl
            Dim StrQuery As String
            ' Because of the suffix, each value of StrComputerNameForReports gets its own view,
            ' and a call drops and replaces only the view with its own suffix.
            Dim ItemName As String = "VWStockReportwithout_" & DCSApp.StrComputerNameForReports
            StrQuery = ""


            Dim ObjRcd As New sqlControl
            ObjRcd = New sqlControl
            ' SQL Server rejects CREATE VIEW when the name already exists, so the old view is
            ' found in sys.views and dropped first. The lookup returns a row only when the view is
            ' present.
            ObjRcd.Open("select 1 as Found from sys.views where Name = '" & ItemName & "'")
            If ObjRcd.RecordCount = 1 Then
                If ObjRcd.Item("Found") = 1 Then
                    ObjRcd.Execute("Drop View " & ItemName)
                End If
            End If


            ' Value is sum(in × BaseWACrate) minus sum(out × BaseWACrate) over rounded figures.
            ' WeightedAverageCostRate divides that by the net quantity, or by 1 when the net
            ' rounds to zero. Example: 10 in and 4 out at rate 5 give value 50 − 20 = 30 and rate
            ' 30 / 6 = 5. Only stock rows with UnitID 0 whose batch matches BaseBatchUnique are
            ' joined, and inactive items and stock rows are excluded. HAVING removes groups whose
            ' net rounds to zero.
            StrQuery = " create View " & ItemName & " as  " & _
"Select DISTINCT 'Stock' as OpenType , 0 as vchtypeid, TblItemmaster.CategoryId as CID ,tbldepartment.departmentid as departmentid,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   " & _
"TblItemmaster.ItemId, tbldepartment.department ,ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, tblitemstock.mrp,tblitemstock.batchcode,basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre , " & _
"round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3) as TotalQty , " & _
"(sum(round(isnull(TotalPieceQtyIn,0),3) *  round(Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyout,0),3) * round(Isnull(BaseWACrate,0),3)))/(case when (round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3))=0 then 1 else (sum(round(isnull(TotalPieceQtyIn,0),3)-round(isnull(TotalPieceQtyOut,0),3))) end) AS WeightedAverageCostRate,  " & _
"( case when (round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3)) = 0 then 0 else  " & _
"sum(round(isnull(TotalPieceQtyIn,0),3) * round( Isnull(BaseWACrate,0),3)) - Sum(round(isnull(TotalPieceQtyOut,0),3) * round(Isnull(BaseWACrate,0),3)) end )  AS [vALUE]     " & _
"from MyStockHistory " & _
"inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId " & _
"inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid " & _
"inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0 " & _
"and MyStockHistory.vchdate< ='" & DtpDate & "' " & _
"inner join tbldepartment on tbldepartment.departmentid = tblitemmaster.departmentid  " & _
" Where   isnull(tblitemmaster.activestatus,1)=1  and tblitemstock.activestatus=1 " & _
"	group by  tblitemstock.mrp,tblitemstock.batchcode,tbldepartment.departmentid ,tbldepartment.department ,TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5,   basebatchunique  ,MyStockHistory.ccid, CCName having (round(sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)),3)) <>0"
            ' The vchdate <= DtpDate test sits in an inner join condition, so it filters history
            ' rows as a WHERE would. The date text is fixed into the view until the next call.
            Call ObjQuery.Execute(StrQuery)
            Return ItemName
        Catch ex As Exception
            ' The function ends here without a Return, so it yields Nothing, and callers get no
            ' view name on failure.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function


    ''' <summary>
    ''' Uses the same drop-and-create steps as the stock view, but it selects batches by
    ''' tblitemstock expiry date instead of voucher date and outputs ExpiryDate.
    ''' </summary>
    Function CreateAutoViewDateExpiry(ByVal DtpDate As Date, ByVal frmDate As Date) As String
        Try
            Dim ObjQuery As New sqlControl
            Dim StrQuery As String
            ' The separate prefix keeps this view apart from the stock view for the same
            ' workstation.
            Dim ItemName As String = "VWStockReportExpiry_" & DCSApp.StrComputerNameForReports
            StrQuery = ""


            Dim ObjRcd As New sqlControl
            ObjRcd = New sqlControl
            ObjRcd.Open("select 1 as Found from sys.views where Name = '" & ItemName & "'")
            If ObjRcd.RecordCount = 1 Then
                If ObjRcd.Item("Found") = 1 Then
                    ObjRcd.Execute("Drop View " & ItemName)
                End If
            End If


            ' DtpDate is the upper bound and frmDate the lower, and both ends are inclusive, so 1
            ' Mar to 31 Mar keeps batches expiring on either day. Quantities and rates are not
            ' rounded here. Value has no zero-quantity case, but the rate divisor still falls back
            ' to 1 and HAVING still drops zero-net groups.
            StrQuery = " create View " & ItemName & " as  " & _
"Select DISTINCT 'Stock' as OpenType ,  TblItemmaster.CategoryId as CID ,tblitemmaster.MNFID as MNFID,tblitemmaster.PGID as PGID,tblitemmaster.ProductType as ProductType ,   " & _
"TblItemmaster.DepartmentID,TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, tblitemstock.expiryDate, " & _
" basebatchunique as BaseBatch ,MyStockHistory.ccid, CCName as CostCentre , sum(isnull(TotalPieceQtyIn,0 )) - sum(isnull(totalPieceQtyOut,0)) as TotalQty  , " & _
" (sum(isnull(TotalPieceQtyIn,0) * Isnull(BaseWACrate,0)) - Sum(isnull(TotalPieceQtyOut,0) * Isnull(BaseWACrate,0)))/(case when (sum(isnull(TotalPieceQtyIn,0)-isnull(TotalPieceQtyOut,0)))=0 then 1 else (sum(isnull(TotalPieceQtyIn,0)-isnull(TotalPieceQtyOut,0))) end) AS WeightedAverageCostRate,   " & _
" sum(isnull(TotalPieceQtyIn,0) * Isnull(BaseWACrate,0)) - Sum(isnull(TotalPieceQtyOut,0) * Isnull(BaseWACrate,0))  AS [vALUE]     " & _
"from MyStockHistory " & _
"inner join tblitemmaster on  tblitemmaster.ItemId = MyStockHistory.ItemId " & _
"inner join tblcostcentre on tblcostcentre.ccid = MyStockHistory.ccid " & _
"inner join tblitemstock on tblitemstock.ItemId = MyStockHistory.ItemId and MyStockHistory.BasebatchUnique = tblitemstock.batchunique AND tblitemstock.uNITid = 0 " & _
"and tblitemstock.expirydate< ='" & DtpDate & "' " & _
"and tblitemstock.expirydate> ='" & frmDate & "'" & _
"	group by  TblItemmaster.CategoryId ,tblitemmaster.MNFID,tblitemmaster.PGID ,   " & _
"TblItemmaster.DepartmentID,tblitemmaster.ProductType ,   TblItemmaster.ItemId, ItemCode ,Itemname ,Srate1,Srate2,Srate3,Srate4,Srate5, tblitemstock.ExpiryDate, " & _
" basebatchunique  ,MyStockHistory.ccid, CCName having sum(isnull(TotalPieceQtyIn,0)) - sum(isnull(totalPieceQtyOut,0)) <>0 "
            Call ObjQuery.Execute(StrQuery)
            Return ItemName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds vwAccountGroupWiseLedger, which gives one row per ledger with its debit or credit
    ''' balance from tblVoucher. The name has no workstation suffix, so every caller shares one
    ''' view. The function is declared without As and reaches no Return, so it returns Nothing as
    ''' Object.
    ''' </summary>
    Function CreateViewAccountGroupWiseLedger()
        Try
            Dim Code As String
            Dim ObjSql As New sqlControl
            ' Unlike the other functions, this drop is not preceded by a sys.views check. Any
            ' exception it raises jumps to the empty Catch, which skips the create.
            ObjSql.Execute("Drop View vwAccountGroupWiseLedger ")
            ' Each SQL line ends in vbCrLf, so the '--' line disables only itself. Without the
            ' line break, the rest of the text would become part of that comment. Name falls back
            ' to LAliasName when MobileNo is null, empty or '0'; otherwise it is Lname and
            ' MobileNo joined by a hyphen.
            Code = "Create View vwAccountGroupWiseLedger as " & vbCrLf & "SELECT  dbo.tblLedger.LID, " & vbCrLf & _
                "--dbo.tblLedger.LAliasName AS Name," & vbCrLf & _
                "case when isnull(tblLedger.mobileno,'') ='' or isnull(tblLedger.mobileno,'') ='0' then tblLedger.LAliasName else  " & vbCrLf & _
                "CONCAT(tblLedger.Lname, '-', MobileNo) end AS Name ," & vbCrLf & _
                "tblAccountGroup.AccountGroupID, dbo.tblLedger.Address as Address, " & vbCrLf & _
                "dbo.tblLedger.Phone as Phone, " & vbCrLf & _
                "	dbo.tblLedger.ContactPerson as ContactPerson, dbo.tblLedger.LedgerNameUnicode as LedgerNameUnicode," & vbCrLf & _
                "	dbo.tblLedger.LedgerAliasNameUnicode as LedgerAliasNameUnicode, " & vbCrLf

            ' StateCode and State are filled only when the group's HID contains ,10, or ,11, or
            ' when its ParentID or AccountGroupID is 10. Other ledgers get empty strings. HID and
            ' ParentID must stay in the GROUP BY because these CASE tests read them.
            Code &= "	CASE WHEN charindex(',10,',tblAccountGroup.HID)>0 OR charindex(',11,',tblAccountGroup.HID)>0 OR tblAccountGroup.ParentID=10 " & vbCrLf & _
            "	OR tblAccountGroup.AccountGroupID=10 " & vbCrLf & _
            "	THEN dbo.tblStates.StateCode ELSE '' END as StateCode, " & vbCrLf & _
            "	CASE WHEN charindex(',10,',tblAccountGroup.HID)>0 OR charindex(',11,',tblAccountGroup.HID)>0 OR tblAccountGroup.ParentID=10" & vbCrLf & _
            "	OR tblAccountGroup.AccountGroupID=10 " & vbCrLf & _
            "	THEN dbo.tblStates.State ELSE '' END as State, " & vbCrLf

            ' Debit and Credit come from the same net total, so at most one is non-zero. AmountD
            ' 500 and AmountC 200 give Debit 300 and Credit 0, and equal totals give 0 for both.
            ' Only vouchers whose DrLID is the ledger are summed, and the inner joins leave out
            ' ledgers with no such voucher.
            Code &= "	dbo.tblLedger.AreaID as AreaID, dbo.tblLedger.MobileNo as MobileNo, dbo.tblLedger.Notes as Notes, dbo.tblArea.Area as Area, " & vbCrLf & _
            "	dbo.tblLedger.EmailAddress as Email," & vbCrLf & _
            "	case when (SUM(dbo.tblVoucher.AmountD)-SUM(DBO.TBLVOUCHER.AMOUNTC) > 0) " & vbCrLf & _
            "	Then (SUM(dbo.tblVoucher.AmountD)-SUM(DBO.TBLVOUCHER.AMOUNTC)) else 0 end  AS Debit," & vbCrLf & _
            "	case when (SUM(dbo.tblVoucher.AmountC)-SUM(DBO.TBLVOUCHER.AMOUNTD) > 0) " & vbCrLf & _
            "	then SUM(dbo.tblVoucher.AmountC)-SUM(DBO.TBLVOUCHER.AMOUNTD) else 0 end   AS CREDIT " & vbCrLf & _
            "FROM    dbo.tblVoucher INNER JOIN dbo.tblLedger ON dbo.tblVoucher.DrLID = dbo.tblLedger.LID " & vbCrLf & _
            "		INNER JOIN tblAccountGroup ON tblLedger.AccountGroupID = tblAccountGroup.AccountGroupID " & vbCrLf & _
            "		LEFT OUTER JOIN  dbo.tblArea ON dbo.tblLedger.AreaID = dbo.tblArea.AreaID " & vbCrLf & _
            "		LEFT OUTER JOIN dbo.tblStates ON dbo.tblLedger.StateID = dbo.tblStates.StateId " & vbCrLf & _
            "		and tblVoucher.Optional = 0 " & vbCrLf & _
            "GROUP BY 	tblAccountGroup.AccountGroupID, dbo.tblAccountGroup.HID, tblAccountGroup.ParentID, dbo.tblLedger.LID , dbo.tblLedger.LAliasName , " & vbCrLf & _
            "	dbo.tblLedger.Address , dbo.tblLedger.Phone , dbo.tblLedger.ContactPerson , dbo.tblLedger.LedgerNameUnicode ,	" & vbCrLf & _
            "	dbo.tblLedger.LedgerAliasNameUnicode , dbo.tblLedger.AreaID , dbo.tblLedger.MobileNo , dbo.tblLedger.Notes , dbo.tblArea.Area , " & vbCrLf & _
            "	dbo.tblLedger.EmailAddress , dbo.tblStates.StateCode , dbo.tblStates.State ,tblLedger.Lname" & vbCrLf

            ' A failure of this create is also discarded by the empty Catch.
            ObjSql.Execute(Code)
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Recreates a per-workstation stock ageing view and returns its name. The view splits each
    ''' active item's net quantity per batch into five age bands, with ages measured from VchDate to
    ''' the server's current date through getdate().
    ''' </summary>
    Function CreateAutoViewStockAging(ByVal ItemID As Integer, Optional ByVal fromdate As Date = Nothing, Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim ObjQuery As New sqlControl
            Dim StrQuery As String
            Dim ItemName As String = "RptStockAgingReport" & DCSApp.StrComputerNameForReports
            StrQuery = ""


            Dim ObjRcd As New sqlControl
            ObjRcd = New sqlControl
            ObjRcd.Open("select 1 as Found from sys.views where Name = '" & ItemName & "'")
            If ObjRcd.RecordCount = 1 Then
                If ObjRcd.Item("Found") = 1 Then
                    ObjRcd.Execute("Drop View " & ItemName)
                End If
            End If

            Dim tmpDate As Date
            If UptoDate = Nothing Then
                tmpDate = DCSApp.AppDate
            Else
                tmpDate = UptoDate
            End If


            ' The inner query nets qtyin minus QtyOut per item, batch and voucher date. It places
            ' that total in one band by age in days: up to 30 (including negative ages), 31–60,
            ' 61–90, 91–120, or over 120. Example: a net 12 received 45 days ago adds 12 to
            ' 30-60Days and 12 to ClosingStock. The outer query sums the bands per item and batch,
            ' and ClosingStock is their total. The '--where' line is ended by vbCrLf, so it
            ' disables only itself.
            StrQuery = "Create View " & ItemName & " As " & _
            "Select x.ItemID, I.ItemCode, i.ItemName, x.BatchUnique, I.CategoryID, I.Manufacturer as MNFID, I.ProductType, I.DepartmentID, I.PGID," & vbCrLf & _
            "sum(x.[0-30 Days]) as '0-30Days',sum(x.[30-60 Days]) as '30-60Days' ," & vbCrLf & _
            "sum(x.[60-90 Days]) as '60-90Days'," & vbCrLf & _
            "sum(x.[90-120 Days]) as '90-120Days' ,sum(x.[Above 120 Days]) as 'Above120Days' ," & vbCrLf & _
            "sum(x.[0-30 Days]+x.[30-60 Days]+x.[60-90 Days]+x.[90-120 Days]+x.[Above 120 Days]) as ClosingStock from" & vbCrLf & _
            "(select ItemID,BatchUnique,VchDate,datediff(dd,VchDate,getdate())'days'," & vbCrLf & _
            "isnull(" & vbCrLf & _
            "case when " & vbCrLf & _
            "datediff(dd,VchDate,getdate()) <= 30 then" & vbCrLf & _
            " sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) else 0 end ,0)'0-30 Days' ," & vbCrLf & _
            " isnull(" & vbCrLf & _
            "case when " & vbCrLf & _
            "datediff(dd,VchDate,getdate()) between 31 and 60 then" & vbCrLf & _
            " sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) else 0 end ,0)'30-60 Days' ," & vbCrLf & _
            "  isnull(" & vbCrLf & _
            "case when " & vbCrLf & _
            "datediff(dd,VchDate,getdate()) between 61 and 90 then" & vbCrLf & _
            " sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) else 0 end ,0)'60-90 Days' ," & vbCrLf & _
            "   isnull(" & vbCrLf & _
            "case when " & vbCrLf & _
            "datediff(dd,VchDate,getdate()) between 91 and 120 then" & vbCrLf & _
            " sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) else 0 end ,0)'90-120 Days'," & vbCrLf & _
            "  isnull(" & vbCrLf & _
            "case when " & vbCrLf & _
            "datediff(dd,VchDate,getdate()) >120 then" & vbCrLf & _
            " sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) else 0 end ,0)'Above 120 Days',sum(ISNULL(qtyin,0))-sum(ISNULL(QtyOut,0)) as Clsstk " & vbCrLf & _
            " from tblItemHistory " & vbCrLf & _
            " --where ItemID=4585" & vbCrLf & _
            "group by ItemID,VchDate,BatchUnique" & vbCrLf & _
            ")" & vbCrLf & _
            "as x" & vbCrLf & _
            "inner join tblItemMaster I on X.ItemID=i.ItemID" & vbCrLf & _
            "where i.ActiveStatus=1" & vbCrLf & _
            "group by x.Itemid,BatchUnique,I.ItemCode,i.ItemName,I.CategoryID,I.Manufacturer,I.ProductType,I.DepartmentID,I.PGID "
            Call ObjQuery.Execute(StrQuery)
            Return ItemName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Recreates a per-workstation transaction list for ledger LID and returns its name. The list
    ''' holds each non-cancelled, non-held sales, purchase, order, stock-journal and account-voucher
    ''' row dated fromdate to UptoDate inclusive, followed by one balance row.
    ''' </summary>
    Function CreateAutoViewCustomerDetails(ByVal LID As Integer, Optional ByVal fromdate As Date = Nothing, Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim ObjQuery As New sqlControl
            Dim StrQuery As String
            ' The customer and supplier views share every part of the query except this prefix.
            Dim ItemName As String = "vwCustomerDetails_" & DCSApp.StrComputerNameForReports
            StrQuery = ""


            Dim ObjRcd As New sqlControl
            ObjRcd = New sqlControl
            ObjRcd.Open("select 1 as Found from sys.views where Name = '" & ItemName & "'")
            If ObjRcd.RecordCount = 1 Then
                If ObjRcd.Item("Found") = 1 Then
                    ObjRcd.Execute("Drop View " & ItemName)
                End If
            End If

            Dim tmpDate As Date
            If UptoDate = Nothing Then
                tmpDate = DCSApp.AppDate
            Else
                tmpDate = UptoDate
            End If
            ' Each branch repeats the same date range and LedgerId = LID filter. Account vouchers
            ' are summed over their tblAccVoucheritem lines, so each voucher yields one row, and
            ' UNION ALL keeps rows that repeat across sources. The closing row takes
            ' dbo.getCurrentBalance(LID,0) rounded to DCSApp.Gdecimal places and appears only for
            ' an active ledger. Its Laname alias is ignored because a UNION takes column names
            ' from the first SELECT.
            StrQuery = " Create View " & ItemName & " as " & _
            "select  (case when invdate = '01-jan-1900' then '' else invdate end ) as invdate  , Lname  , VchType , MOP , invno, BillAmt  from ( " & _
            "Select  invdate , Lname, tblVchtype.VchType, MOP, invno, BillAmt  from tblSales inner join tblVchType on tblSales.VchTypeID  = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblSales.LedgerId where tblSales.Cancelled = 0   And tblSales.blnHold = 0 And  tblSales.invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " Select  invdate , Lname, tblVchtype.VchType, MOP, invno, BillAmt  from tblPurchase inner join tblVchType on tblPurchase.VchTypeID  = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblPurchase.LedgerId where tblPurchase.Cancelled = 0   And tblPurchase.blnHold = 0 And  tblPurchase.invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname , tblVchType.VchType , MOP , invno, BillAmt  from tblorder inner join tblVchType on tblorder.VchTypeID  = tblVchType.VchTypeID " & _
            "inner join tblledger  on  tblledger.lid = tblorder.LedgerId where tblorder.Cancelled = 0   And tblorder.blnHold = 0 And invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname ,  tblVchType.VchType , MOP , invno, BillAmt  from tblStockJournal inner join tblVchType on tblStockJournal.VchTypeID  = tblVchType.VchTypeID " & _
            "inner join tblledger  on  tblledger.lid = tblStockJournal.LedgerId where tblStockJournal.Cancelled = 0   And tblStockJournal.blnHold = 0 And invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname ,  tblVchType.VchType , '' as MOP , invno, sum(Amount) as BillAmt  from tblAccVoucheritem inner join tblAccVoucher on " & _
            "tblAccVoucheritem.invid = tblAccVoucher.invid inner join tblVchType on tblAccVoucher.VchTypeID = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblAccVoucher.LedgerId where tblAccVoucher.Cancelled = 0   and tblAccVoucher.blnHold = 0 and invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "group by invdate , Lname ,  tblVchType.VchType , invno) K " & _
            " union  all " & _
            " select '' as invdate , 'Balance' as Laname , '' vchtype , '' as MOP ,'' as invno, round(CONVERT(float, dbo.getCurrentBalance(LID,0))," & _
            DCSApp.Gdecimal & ") as Billamt from tblledger where Lid = " & LID & " and ActiveStatus = 1  "
            Call ObjQuery.Execute(StrQuery)
            Return ItemName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same SQL as the customer view, differing only in the vwSupplierDetails_ prefix, so
    ''' the same ledger and dates give the same rows under another name. An edit to one query leaves
    ''' the other unchanged.
    ''' </summary>
    Function CreateAutoViewSupplierDetails(ByVal LID As Integer, Optional ByVal fromdate As Date = Nothing, Optional ByVal UptoDate As Date = Nothing) As String
        Try
            Dim ObjQuery As New sqlControl
            Dim StrQuery As String
            Dim ItemName As String = "vwSupplierDetails_" & DCSApp.StrComputerNameForReports
            StrQuery = ""


            Dim ObjRcd As New sqlControl
            ObjRcd = New sqlControl
            ObjRcd.Open("select 1 as Found from sys.views where Name = '" & ItemName & "'")
            If ObjRcd.RecordCount = 1 Then
                If ObjRcd.Item("Found") = 1 Then
                    ObjRcd.Execute("Drop View " & ItemName)
                End If
            End If

            Dim tmpDate As Date
            If UptoDate = Nothing Then
                tmpDate = DCSApp.AppDate
            Else
                tmpDate = UptoDate
            End If
            ' The balance row comes from tblledger, so a LID with no active ledger row yields only
            ' transaction rows. A range with no transactions yields only the balance row.
            StrQuery = " Create View " & ItemName & " as " & _
            "select  (case when invdate = '01-jan-1900' then '' else invdate end ) as invdate  , Lname  , VchType , MOP , invno, BillAmt  from ( " & _
            "Select  invdate , Lname, tblVchtype.VchType, MOP, invno, BillAmt  from tblSales inner join tblVchType on tblSales.VchTypeID  = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblSales.LedgerId where tblSales.Cancelled = 0   And tblSales.blnHold = 0 And  tblSales.invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " Select  invdate , Lname, tblVchtype.VchType, MOP, invno, BillAmt  from tblPurchase inner join tblVchType on tblPurchase.VchTypeID  = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblPurchase.LedgerId where tblPurchase.Cancelled = 0   And tblPurchase.blnHold = 0 And  tblPurchase.invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname , tblVchType.VchType , MOP , invno, BillAmt  from tblorder inner join tblVchType on tblorder.VchTypeID  = tblVchType.VchTypeID " & _
            "inner join tblledger  on  tblledger.lid = tblorder.LedgerId where tblorder.Cancelled = 0   And tblorder.blnHold = 0 And invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname ,  tblVchType.VchType , MOP , invno, BillAmt  from tblStockJournal inner join tblVchType on tblStockJournal.VchTypeID  = tblVchType.VchTypeID " & _
            "inner join tblledger  on  tblledger.lid = tblStockJournal.LedgerId where tblStockJournal.Cancelled = 0   And tblStockJournal.blnHold = 0 And invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "union all " & _
            " select invdate , Lname ,  tblVchType.VchType , '' as MOP , invno, sum(Amount) as BillAmt  from tblAccVoucheritem inner join tblAccVoucher on " & _
            "tblAccVoucheritem.invid = tblAccVoucher.invid inner join tblVchType on tblAccVoucher.VchTypeID = tblVchType.VchTypeID  " & _
            "inner join tblledger  on  tblledger.lid = tblAccVoucher.LedgerId where tblAccVoucher.Cancelled = 0   and tblAccVoucher.blnHold = 0 and invdate " & _
            "between  '" & fromdate & "' and '" & UptoDate & "' and LedgerId = " & LID & " " & _
            "group by invdate , Lname ,  tblVchType.VchType , invno) K " & _
            " union  all " & _
            " select '' as invdate , 'Balance' as Laname , '' vchtype , '' as MOP ,'' as invno, round(CONVERT(float, dbo.getCurrentBalance(LID,0))," & _
            DCSApp.Gdecimal & ") as Billamt from tblledger where Lid = " & LID & " and ActiveStatus = 1  "
            Call ObjQuery.Execute(StrQuery)
            ' The name is returned only after the create ran; on an exception the Catch below
            ' leaves the result as Nothing.
            Return ItemName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

End Class
