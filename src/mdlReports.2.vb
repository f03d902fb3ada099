' Builds SQL Server views for reports by assembling SELECT text in code and running it through
' sqlControl, then returns the view name. Each function follows the same order: it looks the name
' up in sys.views, drops the view if it exists, builds the CREATE VIEW text, executes it and
' returns the name. Any exception at any step is caught and shown in a warning box titled with
' My.Settings.MainProductName, and the function then returns an empty string. The batch-code view
' joins active items to their stock rows. The two ledger views put an opening-balance row, summed
' from vouchers dated before the start date, on top of voucher rows that fall inside the date
' range.
Imports DCS.API
Imports System.Math
Imports System.Web.Script.Serialization
Imports ToggleSwitch
Imports DCSCustomControls

Partial Module mdlReports
    ''' <summary>
    ''' Rebuilds a view that lists every stock row of active items and returns the view's name, or
    ''' an empty string on failure. No return type is declared, so the result comes back typed as
    ''' Object holding that string.
    ''' </summary>
    Public Function CreateAutoViewBatchCodeHistory(ItemID As Long)
        Try
            Dim SQL As New sqlControl
            Dim str, ViewName As String
            ' The name ends with DCSApp.StrComputerNameForReports, so each value of that setting
            ' gets its own view. For example, with a suffix of PC1 the view is
            ' VWBatchCodeHistory_PC1.
            ViewName = "VWBatchCodeHistory_" & DCSApp.StrComputerNameForReports
            str = ""
            Dim Chk As New sqlControl
            Chk = New sqlControl
            ' CREATE VIEW fails when a view with that name already exists, so the old view is
            ' dropped first. The drop runs only when the lookup returns exactly one row and that
            ' row's Found column is 1.
            Chk.Open("select 1 as Found from sys.views where Name = '" & ViewName & "' ")
            If Chk.RecordCount = 1 Then
                If Chk("Found") = 1 Then
                    Chk.Execute("Drop View " & ViewName)
                End If
            End If
            Chk = Nothing
            Dim strItem As String = ""
            ' An ItemID of zero or below leaves this filter empty, so every active item appears. A
            ' positive value such as 42 appends " and dbo.tblItemMaster.itemid = 42" to the WHERE
            ' clause.
            If ItemID > 0 Then strItem = " and dbo.tblItemMaster.itemid = " & ItemID
            ' Only item master rows with ActiveStatus = 1 pass. The stock row's own ActiveStatus
            ' is returned as a column and is not filtered on. The three rates are cast to
            ' DECIMAL(20, DCSApp.GQtydecimal), so a setting of 3 gives DECIMAL(20,3) and three
            ' decimal places. SQL Server rejects ORDER BY in a view definition unless TOP, OFFSET
            ' or FOR XML is also present, which is why TOP (100) PERCENT is there.
            str = " SELECT        TOP (100) PERCENT dbo.tblItemMaster.ItemID, dbo.tblItemStock.ItemStockID, " &
             " dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName,dbo.tblItemStock.BatchUnique,tblItemStock.Qty, 
                    CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Prate ) as Prate, CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Crate ) as Crate,CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.MRP ) as MRP,tblItemStock.ActiveStatus " &
             " FROM            dbo.tblItemMaster INNER JOIN " &
                         "                         dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID " &
            " WHERE   (dbo.tblItemMaster.ActiveStatus = 1) " & strItem &
           "   ORDER BY dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName "
            ' The SELECT is wrapped only at this point, so the text built above must stay one
            ' complete SELECT statement.
            str = " Create View " & ViewName & " as " & str
            SQL.Execute(str)
            Return ViewName
        Catch ex As Exception
            ' Errors from the lookup, the drop or the create all end here. The user sees the
            ' message, and the caller gets an empty string instead of a view name.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds VWLedgerWithOpeningCust for one ledger and date range and returns its name, or an
    ''' empty string on failure. Unlike the other two functions, this name has no computer suffix,
    ''' so every call replaces the same view. The view joins three parts with UNION ALL: one opening
    ''' row, vouchers whose DrLID is 1 that share a RefID with the ledger's vouchers in the range,
    ''' and the ledger's own debit vouchers in the range.
    ''' </summary>
    Public Function CreateAutoViewLedgerCustOpening(frmdate As Date, toDate As Date, LedgerID As Long) As String
        Try
            Dim SQL As New sqlControl
            Dim str, ViewName, cviewname As String
            cviewname = ""
            ViewName = "VWLedgerWithOpeningCust"
            str = ""
            Dim Chk As New sqlControl
            Chk = New sqlControl
            Chk.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Chk.RecordCount = 1 Then
                If Chk("Found") = 1 Then
                    Chk.Execute("Drop View " & ViewName)
                End If
            End If
            ' The opening part sums the debits and credits of every voucher debited to LedgerID
            ' and dated before frmdate. There is no GROUP BY, so it yields at most one row. The
            ' HAVING clause drops that row when the net is zero: debits of 500 and credits of 500
            ' give no opening row, while 700 and 200 give a row with AmountD 700 and AmountC 200.
            ' When no earlier vouchers exist, both sums are NULL, the HAVING test is not true, and
            ' no opening row appears. Dates enter the text through VB's Date-to-String conversion,
            ' which follows the current culture, so SQL Server must be able to parse that format.
            str = " create View " & ViewName & " as  " &
                 " SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID, 0 AS RefID,0 as CCID , 0 as mainid , " &
                 LedgerID & "  as DrLID, 0 as CrLID , " &
                 "1005 AS VchTypeID, 0 AS column5, 'Opening' AS vchNo, '" & frmdate & "' AS VchDate, " &
                 "'OPENING' AS AccountGroup, '' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name, " &
                 "isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD, " &
                 "isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM            dbo.tblLedger INNER JOIN      " &
                 "dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN   " &
                 "dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVoucher.DrLID = " & LedgerID & ") AND (dbo.tblVoucher.VchDate < '" & frmdate & "')"
            ' The second part keeps only vouchers with DrLID = 1 whose RefID also appears on a
            ' voucher debited to LedgerID in the range. It excludes Optional vouchers and the
            ' 'CARDPAYMENT' narration, and it writes LedgerID into both DrLID and CrLID. Joining
            ' tblLedger on CrLID means that AccountGroup and LedgerName describe the credited
            ' ledger. The third part lists the ledger's own debit vouchers in the range, where a
            ' NULL group ActiveStatus counts as active. The outer Select over X puts the columns
            ' into the same order as the first part. The view's column names come from the first
            ' SELECT of the UNION, so they read vchNo and VchDate, not VoucherNo and VoucherDate.
            ' BETWEEN includes both frmdate and toDate.
            str = str & " and tblVoucher.Optional = 0 " & " having " & " (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0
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
WHERE  ( dbo.tblvoucher.drlid = 1 )   AND dbo.tblvoucher.REFID IN(SELECT DISTINCT  REFID FROM tblVoucher WHERE Drlid = " & LedgerID & "  AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "' )
                       AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "'
                       AND tblvoucher.optional = 0 and  tblVoucher.UserNarration not in ('CARDPAYMENT')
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
WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 and  tblVoucher.UserNarration not in ('CARDPAYMENT') AND dbo.tblVoucher.DrLID =" & LedgerID & "  AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "'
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
            ' The dates and LedgerID are written into the view as literals, so a different range
            ' or ledger needs another call to rebuild it.
            SQL.Execute(str)
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds a per-computer ledger view and returns its name, or an empty string on failure. The
    ''' shape of the view depends on the ledger's AccountGroupID. A group of "10" gets the
    ''' three-part UNION, like the customer view. Any other group gets only the opening row plus the
    ''' ledger's own debit vouchers in the range.
    ''' </summary>
    Public Function CreateAutoViewLedgerwithopening(frmdate As Date, toDate As Date, LedgerID As Long) As String
        Try
            Dim SQL As New sqlControl
            Dim str, ViewName, cviewname As String
            cviewname = ""
            ' The computer-name suffix gives each value of DCSApp.StrComputerNameForReports its
            ' own copy of this view, in the same way as the batch-code view.
            ViewName = "VWLedgerWithOpening_" & DCSApp.StrComputerNameForReports
            str = ""
            Dim Chk As New sqlControl
            Chk = New sqlControl
            Chk.Open("select 1 as Found from sys.views where Name = '" & ViewName & "'")
            If Chk.RecordCount = 1 Then
                If Chk("Found") = 1 Then
                    Chk.Execute("Drop View " & ViewName)
                End If
            End If
            Dim AccID As String = ""
            ' The lookup result is compared as text, so only the exact string "10" chooses the
            ' three-part branch. Every other value goes to the Else branch.
            AccID = GetTableValue("tblLedger", "AccountGroupID", "where LID='" & LedgerID & "'")
            If AccID = "10" Then
                ' The opening row here is built the same way as in
                ' CreateAutoViewLedgerCustOpening: net debits and credits before frmdate, and no
                ' row when the net is zero or no earlier vouchers exist.
                str = " create View " & ViewName & " as  " &
                     " SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID, 0 AS RefID,0 as CCID , 0 as mainid , " &
                     LedgerID & "  as DrLID, 0 as CrLID , " &
                     "1005 AS VchTypeID, 0 AS column5, 'Opening' AS vchNo, '" & frmdate & "' AS VchDate, " &
                     "'OPENING' AS AccountGroup, '' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name, " &
                     "isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD, " &
                     "isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM            dbo.tblLedger INNER JOIN      " &
                     "dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN   " &
                     "dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVoucher.DrLID = " & LedgerID & ") AND (dbo.tblVoucher.VchDate < '" & frmdate & "')"
                ' Compared with the customer view, the second part here requires an empty
                ' usernarration and has no 'CARDPAYMENT' exclusion. The third part adds DrLID <>
                ' CrLID, so a voucher that debits and credits the same ledger is left out.
                str = str & " and tblVoucher.Optional = 0 " & " having " & " (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0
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
    WHERE  ( dbo.tblvoucher.drlid = 1 ) and usernarration = ''  AND  dbo.tblvoucher.REFID IN(SELECT DISTINCT  REFID FROM tblVoucher WHERE Drlid = " & LedgerID & "  AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "' )
                           AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "'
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
    WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 AND dbo.tblVoucher.DrLID =" & LedgerID & " AND  dbo.tblVoucher.DrLID <> dbo.tblVoucher.CrLID AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "'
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
                ' This branch uses the same opening row but has no DrLID = 1 part. Only the
                ' opening row and the ledger's own debit vouchers in the range reach the view.
                str = " create View " & ViewName & " as  " &
                    " SELECT        'LedgerOpening' AS OpenType, 0 AS AccountGroupID, 1 as activestatus,0 as EMPID, 0 AS RefID,0 as CCID , 0 as mainid , " &
                    LedgerID & "  as DrLID, 0 as CrLID , " &
                    "1005 AS VchTypeID, 0 AS column5, 'Opening' AS vchNo, '" & frmdate & "' AS VchDate, " &
                    "'OPENING' AS AccountGroup, '' as LedgerName, 'Opening' AS vchType, '' AS UserNarration, '' AS Name, " &
                    "isnull( SUM(isnull(dbo.tblVoucher.AmountD,0)),0) AS AmountD, " &
                    "isnull(SUM(isnull(dbo.tblVoucher.AmountC,0)),0) AS AMOUNTC FROM            dbo.tblLedger INNER JOIN      " &
                    "dbo.tblVoucher ON dbo.tblLedger.LID = dbo.tblVoucher.DrLID INNER JOIN   " &
                    "dbo.tblVchType ON dbo.tblVoucher.VchTypeID = dbo.tblVchType.VchTypeID WHERE        (dbo.tblVoucher.DrLID = " & LedgerID & ") AND (dbo.tblVoucher.VchDate < '" & frmdate & "')"
                ' Here the summed amounts are rounded to 3 places, but HAVING tests the unrounded
                ' difference. For example, sums of 10.0004 and 10.0000 differ by 0.0004, so the
                ' row is kept, and it shows AmountD 10.000 and AMOUNTC 10.000. Those values are
                ' still rounded SUMs, so columns that came from the opening part or the other
                ' UNION parts keep the types SQL Server settles on for the whole UNION.
                str = str & " and tblVoucher.Optional = 0 " & " having " & " (SUM(isnull(dbo.tblVoucher.AmountD,0))-SUM(isnull(dbo.tblVoucher.AmountC,0))) <> 0 UNION ALL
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
           round(Sum(Isnull(dbo.tblvoucher.amountd, 0)),3) AS AmountD,
           round(Sum(Isnull(dbo.tblvoucher.amountc, 0)),3) AS AMOUNTC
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
    WHERE        ISNULL(tblAccountGroup.activestatus,1) = 1 and tblVoucher.Optional = 0 AND dbo.tblVoucher.DrLID =" & LedgerID & "  AND vchdate BETWEEN '" & frmdate & "' AND '" & toDate & "'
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
            ' Both branches leave a complete CREATE VIEW statement in str, so one Execute serves
            ' either shape.
            SQL.Execute(str)
            Return ViewName
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function


End Module
