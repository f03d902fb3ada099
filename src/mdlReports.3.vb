' Builds SQL Server views that reports read from: a per-computer ledger statement view with an
' opening row, and fixed-name Orders and Sales views that flatten order and sales headers with
' their lookup names. Each function follows the same sequence: look the name up in sys.views, drop
' any existing view, build one CREATE VIEW string with the parameters spliced in, execute it, and
' return the name for the caller to query. Because every call drops and recreates its view, a
' report must call the matching function before selecting from the view. The view then reflects
' the parameters of the latest call.
Imports BarcodeFree.Barcode
Imports BarcodeFree.Base
Imports BarcodeFree.Symbologies

Partial Module mdlReports


    ''' <summary>
    ''' Creates the statement view for one ledger and date range and returns its name. The view has
    ''' at most one opening row, followed by rows for voucher groups in the range. Every UNION ALL
    ''' part yields the same 20 columns in the same order, and column names come from the first
    ''' part. A column added to one part must be added to every part at the same position.
    ''' </summary>
    Public Function CreateAutoViewLedgerwithopening1(frmdate As Date, toDate As Date, LedgerID As Int64) As String
        Try
            Dim mySQLControl As New sqlControl
            Dim myViewName, myQry As String
            Dim CustSQL As String = ""
            ' Suffixing the computer name gives each workstation its own view, so machines running
            ' this report with different ledgers or dates do not replace each other's view.
            myViewName = "VWLedgerWithOpening_" & DCSApp.StrComputerNameForReports
            ' frmdate and toDate reach the SQL text through CStr, which formats them with the
            ' current culture. The server must read that text back as the same date; otherwise the
            ' ranges shift or selecting from the view fails.
            myQry = ""
            Dim sControl As New sqlControl
            sControl = New sqlControl
            ' CREATE VIEW fails when the name already exists, so a copy left by an earlier run is
            ' looked up in sys.views and dropped first.
            sControl.Open("select 1 as Found from sys.views where Name = '" & myViewName & "'")
            If sControl.RecordCount = 1 Then
                If sControl("Found") = 1.0 Then
                    sControl.Execute("Drop View " & myViewName)
                End If
            End If

            Dim accgroupid As String = ""
            ' The ledger's account group, read back as a string, decides which query shape is
            ' built.
            accgroupid = GetTableValue("tblLedger", "AccountGroupID", "where LID='" & LedgerID & "'")
            ' Only this branch adds the middle union part. It selects voucher groups whose DrLID
            ' is 1 and whose usernarration is empty, limited to RefIDs that also appear with this
            ' ledger as DrLID in the range. Those rows report both DrLID and CrLID as the selected
            ' ledger, with names and account group taken from the ledger on their CrLID side.
            If accgroupid = "10" Then
                    ' The opening row sums AmountD and AmountC over vouchers with Optional = 0,
                    ' dated before frmdate, whose DrLID is this ledger. HAVING without GROUP BY
                    ' treats that whole set as one group. Debits of 500 and credits of 200 give
                    ' one row carrying 500 and 200. Equal totals, or no earlier vouchers at all
                    ' (NULL minus NULL), fail the <> 0 test, and no opening row appears.
                    myQry = " create View " & myViewName & " as   SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID, 0 AS RefID,0 as CCID , 0 as mainid , " & LedgerID & "  as DrLID, 0 as CrLID , 1005 AS VchTypeID, 0 AS column5, 'Opening' AS vchNo, '" & CStr(frmdate) & "' AS VchDate, 'OPENING' AS AccountGroup, '' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name, isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD, isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM            dbo.tblLedger INNER JOIN      dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN   dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVoucher.DrLID = " & LedgerID & ") AND (dbo.tblVoucher.VchDate < '" & frmdate & "') and tblVoucher.Optional = 0  having  (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0
                 Union all
                 SELECT 'Ledger'                               AS OpenType,
       dbo.tblaccountgroup.accountgroupid,
       dbo.tblaccountgroup.activestatus,
       dbo.tblemployee.empid,
       dbo.tblvoucher.refid,
       dbo.tblvoucher.ccid,
       0                                      AS mainid,
        " & LedgerID & "  drlid,
        " & LedgerID & "  as crlid,
       dbo.tblvoucher.vchtypeid,
       0                                      AS column5,
       dbo.tblvoucher.vchno                   AS VoucherNo,
       dbo.tblvoucher.vchdate                 AS VoucherDate,
       dbo.tblaccountgroup.accountgroup       AS AccountGroup,
       tblledger.laliasname                   AS LedgerName,
       dbo.tblvchtype.vchtype                 AS VchType,     
	      dbo.tblvoucher.mynarration           AS UserNarration,
       dbo.tblemployee.NAME                   AS NAME,
       Sum(Isnull(dbo.tblvoucher.amountd, 0)) AS AmountD,
       Sum(Isnull(dbo.tblvoucher.amountc, 0)) AS AMOUNTC
FROM   dbo.tblaccountgroup
       INNER JOIN dbo.tblledger
               ON dbo.tblaccountgroup.accountgroupid =
                  dbo.tblledger.accountgroupid
       INNER JOIN dbo.tblvoucher
               ON dbo.tblledger.lid = dbo.tblvoucher.crlid
       INNER JOIN dbo.tblvchtype
               ON dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid
       LEFT OUTER JOIN dbo.tblemployee
                    ON dbo.tblvoucher.salesmanid = dbo.tblemployee.empid
WHERE  ( dbo.tblvoucher.drlid = 1 ) and usernarration = '' AND  dbo.tblvoucher.REFID IN(SELECT DISTINCT  REFID FROM tblVoucher WHERE Drlid = " & LedgerID & "  AND vchdate BETWEEN '" & CStr(frmdate) & "' AND '" & CStr(toDate) & "' )
                       AND vchdate BETWEEN '" & CStr(frmdate) & "' AND '" & CStr(toDate) & "'
                       AND tblvoucher.optional = 0
                GROUP  BY dbo.tblaccountgroup.accountgroup,
          tblledger.laliasname,
          dbo.tblaccountgroup.accountgroupid,
          dbo.tblvoucher.vchdate,
          dbo.tblvoucher.vchno,
          dbo.tblvoucher.refid,
          dbo.tblvoucher.vchtypeid,
          dbo.tblvchtype.vchtype,
          dbo.tblvoucher.usernarration,
          dbo.tblemployee.NAME,
          dbo.tblaccountgroup.activestatus,
          dbo.tblvoucher.drlid,
          dbo.tblvoucher.crlid,
          dbo.tblvchtype .vchtype,
          dbo.tblemployee.empid,
		   dbo.tblvoucher.mynarration   ,
          dbo.tblvoucher.ccid
HAVING ( Sum(Isnull(dbo.tblvoucher.amountd, 0)) -
                Sum(Isnull(dbo.tblvoucher.amountc, 0)) ) <> 0
                 UNION ALL
Select 
X.OpenType,X.AccountGroupID,X.ACTIVESTATUS,x.EmpID,x.RefID,x.CCID,x.mainid,x.DrLID,x.CrLID,x.VchTypeID,X.column5,
X.VoucherNo,X.VoucherDate,x.AccountGroup,X.LedgerName,X.VchType,
X.UserNarration,X.NAME,X.AmountD,X.AMOUNTC
 FROM (SELECT 'Ledger'                               AS OpenType,
       dbo.tblaccountgroup.accountgroupid,
       dbo.tblaccountgroup.activestatus,
       dbo.tblemployee.empid,
       dbo.tblvoucher.refid,
       dbo.tblvoucher.ccid,
       0                                      AS mainid,
       dbo.tblvoucher.drlid,
       dbo.tblvoucher.crlid,
       dbo.tblvoucher.vchtypeid,
       0                                      AS column5,
       dbo.tblvoucher.vchno                   AS VoucherNo,
       dbo.tblvoucher.vchdate                 AS VoucherDate,
       dbo.tblaccountgroup.accountgroup       AS AccountGroup,
       tblledger.laliasname                   AS LedgerName,
       dbo.tblvchtype.vchtype                 AS VchType,
       dbo.tblvoucher.usernarration           AS mynarration ,
	      dbo.tblvoucher.mynarration           AS UserNarration,
       dbo.tblemployee.NAME                   AS NAME,
       Sum(Isnull(dbo.tblvoucher.amountd, 0)) AS AmountD,
       Sum(Isnull(dbo.tblvoucher.amountc, 0)) AS AMOUNTC
FROM   dbo.tblaccountgroup
       INNER JOIN dbo.tblledger
               ON dbo.tblaccountgroup.accountgroupid =
                  dbo.tblledger.accountgroupid
       INNER JOIN dbo.tblvoucher
               ON dbo.tblledger.lid = dbo.tblvoucher.crlid
       INNER JOIN dbo.tblvchtype
               ON dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid
       LEFT OUTER JOIN dbo.tblemployee
                    ON dbo.tblvoucher.salesmanid = dbo.tblemployee.empid
WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 AND dbo.tblVoucher.DrLID =" & LedgerID & "  AND vchdate BETWEEN '" & CStr(frmdate) & "' AND '" & CStr(toDate) & "'
                GROUP  BY dbo.tblaccountgroup.accountgroup,
          tblledger.laliasname,
          dbo.tblaccountgroup.accountgroupid,
          dbo.tblvoucher.vchdate,
          dbo.tblvoucher.vchno,
          dbo.tblvoucher.refid,
          dbo.tblvoucher.vchtypeid,
          dbo.tblvchtype.vchtype,
          dbo.tblvoucher.usernarration,
          dbo.tblemployee.NAME,
          dbo.tblaccountgroup.activestatus,
          dbo.tblvoucher.drlid,
          dbo.tblvoucher.crlid,
          dbo.tblvchtype .vchtype,
          dbo.tblemployee.empid,
		   dbo.tblvoucher.mynarration   ,
          dbo.tblvoucher.ccid
HAVING ( Sum(Isnull(dbo.tblvoucher.amountd, 0)) -
                Sum(Isnull(dbo.tblvoucher.amountc, 0)) ) <> 0 )
				AS X "

            Else
                    ' The X part lists this ledger's debit-side vouchers in the range, grouped by
                    ' voucher number, date, RefID, cost centre and the other listed columns, with
                    ' names from the ledger on the CrLID side. Groups whose debits and credits
                    ' cancel are dropped, and a NULL activestatus counts as 1. Inside X the
                    ' narration aliases are swapped, so the view's UserNarration holds
                    ' tblVoucher.mynarration. BETWEEN includes both end dates.
                    myQry = " create View " & myViewName & " as   SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID, 0 AS RefID,0 as CCID , 0 as mainid , " & LedgerID & "  as DrLID, 0 as CrLID , 1005 AS VchTypeID, 0 AS column5, 'Opening' AS vchNo, '" & CStr(frmdate) & "' AS VchDate, 'OPENING' AS AccountGroup, '' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name, isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD, isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM            dbo.tblLedger INNER JOIN      dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN   dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVoucher.DrLID = " & LedgerID & ") AND (dbo.tblVoucher.VchDate < '" & frmdate & "') and tblVoucher.Optional = 0  having  (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0 UNION ALL
Select 
X.OpenType,X.AccountGroupID,X.ACTIVESTATUS,x.EmpID,x.RefID,x.CCID,x.mainid,x.DrLID,x.CrLID,x.VchTypeID,X.column5,
X.VoucherNo,X.VoucherDate,x.AccountGroup,X.LedgerName,X.VchType,
X.UserNarration,X.NAME,X.AmountD,X.AMOUNTC
 FROM (SELECT 'Ledger'                               AS OpenType,
       dbo.tblaccountgroup.accountgroupid,
       dbo.tblaccountgroup.activestatus,
       dbo.tblemployee.empid,
       dbo.tblvoucher.refid,
       dbo.tblvoucher.ccid,
       0                                      AS mainid,
       dbo.tblvoucher.drlid,
       dbo.tblvoucher.crlid,
       dbo.tblvoucher.vchtypeid,
       0                                      AS column5,
       dbo.tblvoucher.vchno                   AS VoucherNo,
       dbo.tblvoucher.vchdate                 AS VoucherDate,
       dbo.tblaccountgroup.accountgroup       AS AccountGroup,
       tblledger.laliasname                   AS LedgerName,
       dbo.tblvchtype.vchtype                 AS VchType,
       dbo.tblvoucher.usernarration           AS mynarration ,
	      dbo.tblvoucher.mynarration           AS UserNarration,
       dbo.tblemployee.NAME                   AS NAME,
       Sum(Isnull(dbo.tblvoucher.amountd, 0)) AS AmountD,
       Sum(Isnull(dbo.tblvoucher.amountc, 0)) AS AMOUNTC
FROM   dbo.tblaccountgroup
       INNER JOIN dbo.tblledger
               ON dbo.tblaccountgroup.accountgroupid =
                  dbo.tblledger.accountgroupid
       INNER JOIN dbo.tblvoucher
               ON dbo.tblledger.lid = dbo.tblvoucher.crlid
       INNER JOIN dbo.tblvchtype
               ON dbo.tblvoucher.vchtypeid = dbo.tblvchtype.vchtypeid
       LEFT OUTER JOIN dbo.tblemployee
                    ON dbo.tblvoucher.salesmanid = dbo.tblemployee.empid
WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 AND dbo.tblVoucher.DrLID =" & LedgerID & "  AND vchdate BETWEEN '" & CStr(frmdate) & "' AND '" & CStr(toDate) & "'
                GROUP  BY dbo.tblaccountgroup.accountgroup,
          tblledger.laliasname,
          dbo.tblaccountgroup.accountgroupid,
          dbo.tblvoucher.vchdate,
          dbo.tblvoucher.vchno,
          dbo.tblvoucher.refid,
          dbo.tblvoucher.vchtypeid,
          dbo.tblvchtype.vchtype,
          dbo.tblvoucher.usernarration,
          dbo.tblemployee.NAME,
          dbo.tblaccountgroup.activestatus,
          dbo.tblvoucher.drlid,
          dbo.tblvoucher.crlid,
          dbo.tblvchtype .vchtype,
          dbo.tblemployee.empid,
		   dbo.tblvoucher.mynarration   ,
          dbo.tblvoucher.ccid
HAVING ( Sum(Isnull(dbo.tblvoucher.amountd, 0)) -
                Sum(Isnull(dbo.tblvoucher.amountc, 0)) ) <> 0 )
				AS X "
            End If

            ' The statement runs in one call. If it fails, any older copy of the view has already
            ' been dropped, so no view of this name exists until a later call succeeds.
            mySQLControl.Execute(myQry)


            ' Callers select from the returned name; an empty string signals that some step
            ' failed.
            Return myViewName

        Catch ex As Exception
            ' Errors in the lookup, drop or create are shown to the user instead of being raised,
            ' so callers must test the returned name.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds the fixed-name Orders view over tblOrder headers with their tax mode, salesman,
    ''' user, cost centre, state, agent, ledger and voucher type. The name does not include the
    ''' computer name, so every workstation shares this one view, and a call from any machine drops
    ''' and recreates it for all.
    ''' </summary>
    Public Function CreateAutoViewvwSalesOrder(Optional UptoDate As Date = Nothing) As String

        Try
            Dim mySQLControl As New sqlControl
            Dim myViewName As String
            Dim myQry As String
            myViewName = "Orders"
            myQry = ""

            Dim sControl As New sqlControl
            sControl = New sqlControl
            sControl.Open("select 1 as Found from sys.views where Name = '" & myViewName & "'")
            If sControl.RecordCount = 1 Then
                If sControl("Found") = 1.0 Then
                    sControl.Execute("Drop View " & myViewName)
                End If
            End If

            Dim sqlstr As New sqlControl
            ' Every join is INNER, so an order whose key finds no row in any of the eight lookup
            ' tables is left out of the view.
            Try
                ' AnyWhere concatenates invoice, party, staff and lookup text into one string;
                ' under the server's default null handling, a NULL in any piece makes AnyWhere
                ' NULL. InvTime keeps the last seven characters of style 100 output: a
                ' 19-character value ending in 10:05PM starts at 13 and yields 10:05PM.
                ' OrderStatus is Pending when blnconverted is 0 or NULL, else Processed, and an
                ' empty billtype shows as Regular Sales.
                myQry = "CREATE VIEW [dbo].[Orders] AS SELECT        s.InvId, s.VchTypeID, s.CCID, 
s.InvNo + s.RefNo + dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype 
when '' then 'Regular Sales' else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName
+ dbo.tblAgent.AgentCode + s.MOP + s.Party + s.partyCode + s.PartyAddress + s.MobileNo +
s.Email + s.PartyGSTIN + dbo.tblLedger.Fax + dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate,isnull(s.VsInvDate,'') as VsInvDate, 
s.AutoNum, s.Prefix, s.RefNo, s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS InvTime, s.BillTime, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, s.MOP,  s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,   dbo.tblStates.State, s.GSTType, s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,    s.NonTaxable AS NonTaxable, s.DiscPer, s.ItemDiscountTotal AS ItemDiscountTotal, isnull(s.blnconverted ,0) as blnconverted , (case when isnull(s.blnconverted ,0) = 0 then 'Pending' else  'Processed' end ) as OrderStatus ,  s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense, s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled,                           dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID, s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID,                          s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges, s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID  FROM           dbo.tblOrder AS s INNER JOIN                          dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN                          dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN                          dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN                          dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN                          dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN                          dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN                          dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN                          dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID  
 
 "


                ' An error here goes to the empty handler below, so the function still returns
                ' Orders even if the view does not exist afterwards.
                sControl.Execute(myQry)
            Catch ex As Exception

            End Try

            Return myViewName

        Catch ex As Exception
            ' Only failures in the existence check or the drop reach this handler, since CREATE
            ' errors stop at the inner Try.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the shared Sales view over tblSales with the same joins and the same AnyWhere,
    ''' InvTime and BillType expressions as Orders. It has no blnconverted column, and OrderStatus
    ''' is a constant empty string.
    ''' </summary>
    Public Function CreateAutoViewvwSales(Optional UptoDate As Date = Nothing) As String


        Try
            Dim mySQLControl As New sqlControl
            Dim myViewName As String
            Dim myQry As String
            myViewName = "Sales"
            myQry = ""

            Dim sControl As New sqlControl
            sControl = New sqlControl
            sControl.Open("select 1 as Found from sys.views where Name = '" & myViewName & "'")
            If sControl.RecordCount = 1 Then
                If sControl("Found") = 1.0 Then
                    sControl.Execute("Drop View " & myViewName)
                End If
            End If

            Dim sqlstr As New sqlControl
            Try
                ' OrderStatus comes first here but sits among the amount columns in Orders, so the
                ' two views share column names but not column positions. As in Orders, inner joins
                ' drop sales rows lacking a match in any lookup table.
                myQry = "CREATE VIEW [dbo].[Sales] AS SELECT       '' as OrderStatus,  s.InvId, s.VchTypeID, s.CCID, s.InvNo + s.RefNo +
dbo.tblUserMaster.UserName + dbo.tblStates.StateCode + case s.billtype when '' then 'Regular Sales' 
else s.billtype end + dbo.tblEmployee.Name + dbo.tblAgent.AgentName + dbo.tblAgent.AgentCode + s.MOP
+ s.Party + s.partyCode + s.PartyAddress + s.MobileNo + s.Email + s.PartyGSTIN + dbo.tblLedger.Fax 
+ dbo.tblCostCentre.CCName AS AnyWhere, s.InvDate,IsNull(s.VsInvDate,'') VsInvDate, s.AutoNum, s.Prefix, s.RefNo, 
s.InvNo, SUBSTRING(CONVERT(Varchar(19), s.BillTime, 100), LEN(CONVERT(Varchar(19), s.BillTime, 100)) - 6, 7) AS InvTime, 
s.BillTime, dbo.tblUserMaster.UserName, dbo.tblStates.StateCode, case s.billtype when '' then 'Regular Sales' 
else s.billtype end as BillType, dbo.tblEmployee.Name AS SalesMan, dbo.tblAgent.AgentName, dbo.tblAgent.AgentCode, 
s.MOP,  s.SystemName, s.Party, s.partyCode, s.PartyAddress, s.TaxAmt , s.MobileNo, s.Email, s.PartyGSTIN, 
dbo.tblLedger.Fax AS TAXNO, dbo.tblCostCentre.CCName, s.GrossAmt AS GrossAmt,   dbo.tblStates.State, s.GSTType,
s.CashDiscount AS CashDiscount, s.CGSTTotal AS CGSTTotal, s.SGSTTotal AS SGSTTotal, s.IGSTTotal AS IGSTTotal, 
s.EffectiveDate, s.Taxable AS Taxable, s.Discount AS Discount,    s.NonTaxable AS NonTaxable, s.DiscPer,
s.ItemDiscountTotal AS ItemDiscountTotal, s.RoundOff AS RoundOff, s.OtherExpense AS OtherExpense,
s.NetAmount AS NetAmount, s.BillAmt AS BillAmt, s.Cancelled,                       
dbo.tblEmployee.EmpID, dbo.tblStates.StateId, dbo.tblAgent.AgentID, dbo.tblTaxMode.TaxModeID,
s.LedgerId, dbo.tblTaxMode.TaxMode, dbo.tblUserMaster.UserID, s.SalesManID, dbo.tblVchType.ParentID, s.CounterID,
s.blnHold, dbo.tblLedger.AreaID, s.CessAmountTot,s.QtyCompCessAmount, s.FloodCessTot, s.ExtraCharges,
s.GiftVoucherAmount, s.GiftVoucherNo, s.DeliveryDetails, s.DespatchDetails, s.TermsOfDelivery, s.OrderDetails, 
s.DeliveryNoteDetails, s.AgentCommAmount,  s.QtyTotal, dbo.tblVchType.VchType, s.UserNarration, s.SortNumber,s.pricelistID
FROM           dbo.tblSales AS s INNER JOIN                         
dbo.tblTaxMode ON s.TaxModeID = dbo.tblTaxMode.TaxModeID INNER JOIN         
dbo.tblEmployee ON s.SalesManID = dbo.tblEmployee.EmpID INNER JOIN           
dbo.tblUserMaster ON s.UserID = dbo.tblUserMaster.UserID INNER JOIN          
dbo.tblCostCentre ON s.CCID = dbo.tblCostCentre.CCID INNER JOIN             
dbo.tblStates ON s.StateID = dbo.tblStates.StateId INNER JOIN               
dbo.tblAgent ON s.AgentID = dbo.tblAgent.AgentID INNER JOIN               
dbo.tblLedger ON s.LedgerId = dbo.tblLedger.LID INNER JOIN                
dbo.tblVchType ON s.VchTypeID = dbo.tblVchType.VchTypeID  
 "
                ' As in Orders, a failed CREATE is caught silently and the name Sales is still
                ' returned.
                sControl.Execute(myQry)
            Catch ex As Exception

            End Try

            Return myViewName

        Catch ex As Exception
            ' Reached only for errors in the existence check or the drop.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function

End Module
