' Builds the comma-separated list of optional voucher type IDs that the enabled features allow,
' fills an explorer DataGridView with either a master list chosen by a caption or the latest
' voucher of one voucher type, and checks whether a batch value is already on stock. Feature flags
' come from DCSApp and SoftwareFEatures, and grid colours and fonts come from My.Settings. Grid
' loading goes through loadcontrol and the duplicate checks go through sqlControl, so each call
' opens its own query and keeps no module state between calls.
Option Explicit

Partial Module mdlMain
    ''' <summary>
    ''' Each enabled flag appends its IDs with a leading comma, so the result is either empty or
    ''' starts with a comma and can be appended straight onto an existing ID list. For example, with
    ''' batch codes off and only CustomerOffers and FinancialAccounts on, the text grows from "" to
    ''' ",77" and then to ",77,9,10". Duplicates are not removed, so if BarCode and BoardRateUpdator
    ''' are both on, 40 appears twice.
    ''' </summary>
    Function getoptionalvoucherIDlist() As String

        Try
            Dim strtxt As String = ""
            ' The barcode IDs are only considered when batch codes are on, because the check sits
            ' inside the Else branch of this test.
            If DCSApp.blnBatchCode = False Then
                strtxt = ""
            Else
                If SoftwareFEatures.BarCode = True Then strtxt = ",40,88"
            End If
            If DCSApp.blnCustomerOffers = True Then
                strtxt = strtxt + ",77"
            End If
            If SoftwareFEatures.cashCounter = True Then
                strtxt = strtxt + ",102,89"

            End If
            If SoftwareFEatures.RepackingGroupItem = True Then
                strtxt = strtxt + ",20"
            End If

            If SoftwareFEatures.BoardRateUpdator = True Then
                strtxt = strtxt + ",40"
            End If
            If SoftwareFEatures.OrderDeliveryNoteproces = True Then
                strtxt = strtxt + ",14,15,5,6,90"
            End If
            If SoftwareFEatures.FinancialAccounts = True Then
                strtxt = strtxt + ",9,10"
            End If

            If SoftwareFEatures.BlnCostCentre = True Then
                strtxt = strtxt + ",16"
            End If

            ' Assigning to the function name sets the return value; the Catch below resets it so
            ' any failure yields an empty list, never a partial one.
            getoptionalvoucherIDlist = strtxt
        Catch ex As Exception 'if error occurs
            getoptionalvoucherIDlist = ""
        End Try
    End Function
    ''' <summary>
    ''' With vchtypeID left at 0, StrSelectText picks a master table to list. Any other value lists
    ''' vouchers of that type, looked up through its parent type. Either way the grid is then styled
    ''' the same way, including when nothing matched and nothing was loaded.
    ''' </summary>
    Sub FillVoucherstogrid(ByVal StrSelectText As String, ByVal DGVExplorer As DataGridView,
                             Optional ByVal vchtypeID As Integer = 0)
        Try
            If vchtypeID = 0 Then

                ' The caption is upper-cased but not trimmed, so matching ignores letter case but
                ' not leading or trailing spaces. Case labels are checked top to bottom and the
                ' first equal one wins.
                Select Case (StrSelectText).ToString.ToUpper

                    ' Every master query starts with its ID column, which the styling step below
                    ' hides whenever the grid has more than one column.
                    Case Convert.ToString("Manufacturer").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [MnfID]       ,[MnfName]       ,[DiscPer]   FROM [tblManufacturer] Order by MnfName",
                                    False, False, False, True)


                    Case Convert.ToString("ProductGroup").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " Select  [PGID] ,[PGName],[PGDiscPer] FROM [tblProductGroup]   Order by PGname",
                                    False, False, False, True)
                    Case Convert.ToString("UNIT").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [UnitID]       ,[UnitName]      ,[DefaultUnitName]       ,[AlterUnitName]       ,[Alter2UnitName]      FROM [tblUnit]  Order by UnitName",
                                    False, False, False, True)
                    Case Convert.ToString("CATEGORY").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [CategoryID]       ,[Category]            ,[CatDiscPer]   FROM [tblCategories] Order by [Category] ",
                                    False, False, False, True)
                    Case Convert.ToString("DEPARTMENT").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [DepartmentID]       ,[Department]            ,[Description]   FROM [tblDepartment] Order by [Department] ",
                                    False, False, False, True)
                    Case Convert.ToString("ACCOUNTGROUP").ToUpper.Trim, Convert.ToString("ACCOUNTGROUP").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [AccountGroupID]       ,[AccountGroup]      ,[Nature]  FROM   [tblAccountGroup] Order by AccountGroup ",
                                    False, False, False, True)
                    Case Convert.ToString("ITEMMASTER")
                        loadcontrol(DGVExplorer,
                                    "Select   ItemID,     ItemCode, ItemName, ItemCodeUniCode, ItemNameUniCode, Qty " &
                                "FROM            dbo.tblItemMaster " &
                                "WHERE        (ActiveStatus = 1) " &
                                "ORDER BY ItemCode ", False, False, False, True)
                    Case Convert.ToString("TAXCLASS").ToUpper.Trim, Convert.ToString("TAXCLASS").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select  [TaxClassID]       ,[TaxName]       ,[ActiveStatus]       ,[IGSTTaxPer]       ,[VAT]      " &
                                    "    FROM [tblTaxClass] Order by TaxName ", False, False, False, True)
                    Case Convert.ToString("ProductGroup").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select [SeasonID] ,[SeasonName],[StartDate],[EndDate] FROM [tblSeason] Order by SeasonName ",
                                    False, False, False, True)

                    Case Convert.ToString("CATEGORY").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select [CategoryID] ,[Category] ,[Remarks] ,[Visible],[RoomType] ,[Amenities] " &
                                    "FROM [tblRoomCategory]Order by category ", False, False, False, True)
                    Case Convert.ToString("DEPARTMENT").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select [DepartmentID] ,[Department] ,[Description]  " &
                                    "FROM [tblDepartment] Order by Department ", False, False, False, True)

                    Case Convert.ToString("HSNCode").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " Select  [HSNID]      ,[HSNCODE]       ,[HSNDECRIPTION]       ,TaxClassID,StockOrService" &
                                    "    FROM [tblHSNCode]  Order by HSNCODE ", False, False, False, True)
                    ' The AnyWhere column joins several text fields into one value that can be
                    ' searched as a single column.
                    Case Convert.ToString("Ledger").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "Select LID ,LedgerName ,LedgerCode,Phone ,MobileNo ,EmailAddress,Address, LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address As AnyWhere " &
                             " FROM tblLedger where groupName Not In('CUSTOMER','SUPPLIER') and  isnull(TaxParameter,'DEFAULT')='DEFAULT'  order by LedgerName  ",
                                    False, False, False, True)
                    Case Convert.ToString("AGENT").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                  "SELECT [AgentID],[AgentCode],[AgentName],[Area]" &
                                  "FROM [tblAgent] order by AgentCode", False, False, False, True)
                    Case Convert.ToString("AREA").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                   "SELECT [AreaID],[Area],[Remarks] " &
                                    "FROM [tblArea] order by Area", False, False, False, True)
                    Case Convert.ToString("CUSTOMER").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT  [LID] ,[LName] as ledgerCode,[LAliasName] as ledgerName,[GroupName]" & vbTab & ",[Address],[Phone],[Email],[MobileNo],[ActiveStatus],[CurrentBalance]" &
                                    "FROM [tblLedger] where AccountGroupID  in (10) Order by LaliasName", False, False, False, True)
                    Case Convert.ToString("SUPPLIER").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT  [LID] ,[LName] as ledgerCode,[LAliasName] as ledgerName,[GroupName]" & vbTab & ",[Address],[Phone],[Email],[MobileNo],[ActiveStatus],[CurrentBalance]" &
                                    "FROM [tblLedger] where AccountGroupID  in (11) Order by LaliasName", False, False, False, True)

                    ' Both the spaced caption and "VOUCHERTYPE" select the same query, and only
                    ' voucher types whose ParentID is in the fixed list are shown, ordered by
                    ' SortOrder.
                    Case Convert.ToString("VOUCHER TYPE").ToUpper.Trim, "VOUCHERTYPE"
                        loadcontrol(DGVExplorer,
                                    "Select VchTypeID      ,VchType      ,SortOrder,ShortKey,VchType as AnyWhere " &
                                    " FROM tblVchType where ParentID in(1,2,3,4,5,6,7,8,9,10,14,15,16,40,41,1005,88,77,18,89,90,20,102) order by SortOrder", False, False, False,
                                    True)
                    ' UCase gives the same upper-cased label as the Convert.ToUpper form used
                    ' elsewhere, so all four spellings match regardless of the caller's casing.
                    Case UCase("Cost Centre"), UCase("Cost Center"), "COSTCENTER", "COSTCENTRE"
                        loadcontrol(DGVExplorer,
                                    " Select CCID,CCname from tblcostCentre Order by CCname ",
                                    False, False, False, True)
                    Case Convert.ToString("EMPLOYEE").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT  [EmpID] ,[Name] ,[Address] ,[PhNo] FROM [tblEmployee]   Order by [Name] ",
                                    False, False, False, True)
                    Case Convert.ToString("EMPLOYEECATEGORY").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT  [CategoryID] ,[Category] ,[Remarks] FROM [tblPayCategories]   Order by [Category] ",
                                    False, False, False, True)
                    Case Convert.ToString("User").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT [UserID],[UserName]         ,[HintQuestion]  FROM  [tblUserMaster] Order by UserName",
                                    False, False, False, True)
                    Case Convert.ToString("User Group").ToUpper.Trim, Convert.ToString("UserGroup").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    " SELECT [ID]       ,[GroupName]   FROM [tblUserGroupMaster] Order by GroupName",
                                    False, False, False, True)
                    Case Convert.ToString("Currency").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "SELECT  [CurrencyID]      ,[FormalName]      ,[MajorSymbol]      ,[MinirSymbol]  " &
                                    "FROM [tblCurrency] Order by FormalName",
                                    False, False, False, True)
                    Case Convert.ToString("CurrencyExchange").ToUpper.Trim, Convert.ToString("Currency Exchange").ToUpper _
                        .Trim
                        loadcontrol(DGVExplorer,
                                    "SELECT [CurrencyDetailID]      ,[CurrencyID]      ,[VchDate]      ,[Conversion] " &
                                    " FROM [tblCurrencyDetail] order by vchdate desc",
                                    False, False, False, True)
                    Case Convert.ToString("SMS Sheme").ToUpper.Trim, Convert.ToString("SMS Sheme").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "SELECT distinct  [SMSSchID]       ,[SMSName]         ,[APIString]   FROM [tbltransSMSScheme] ",
                                    False, False, False, True)
                    Case Convert.ToString("CHANGEPASSWORD").ToUpper.Trim, Convert.ToString("SMS Sheme").ToUpper.Trim
                        loadcontrol(DGVExplorer,
                                    "SELECT distinct  [UserID]       ,[UserName]         FROM [tblUserMaster] ",
                                    False, False, False, True)
                End Select
            Else
                ' The voucher type's ParentID picks the source table. A lookup whose result is not
                ' numeric makes Val return 0, which matches no Case, so the grid is simply left
                ' empty.
                Dim vchID As Long = 0
                Dim strLastQuery As String = ""
                If vchID = 0 Then
                    vchID = Val(GetTableValue("tblvchtype", "ParentID", "Where VchTypeID=" & vchtypeID).ToString)
                End If

                ' Each Case groups parent IDs that share one table. For example, a type whose
                ' ParentID is 2 reads tblPurchase, filtered by the original vchtypeID.
                Select Case (vchID)
                    Case 1, 3
                        ' TOP (1) with the date and AutoNum both descending returns only the
                        ' newest voucher of the type. AutoNum breaks ties between vouchers on the
                        ' same date.
                        strLastQuery = " SELECT        TOP (1) InvId, InvNo, InvDate, MOP, Party, BillAmt, Cancelled, InvNo + CAST(InvDate AS varchar(11)) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblSales where VchTYpeID=" & vchtypeID & " Order by INvdate desc,AutoNum DESC"
                    Case 2, 4
                        strLastQuery = " SELECT        TOP (1) InvId, InvNo, InvDate, MOP, Party, BillAmt, Cancelled, InvNo + CAST(InvDate AS varchar(11)) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblPurchase where VchTYpeID=" & vchtypeID & " Order by INvdate desc,AutoNum DESC"
                    Case 5, 6, 16, 1005
                        strLastQuery = " SELECT        TOP (1) InvId, InvNo, InvDate, MOP, Party, BillAmt, Cancelled, InvNo + CAST(InvDate AS varchar(11)) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblStockJournal where VchTYpeID=" & vchtypeID & " Order by INvdate desc,AutoNum DESC"
                    Case 14, 15, 90
                        strLastQuery = " SELECT        TOP (1) InvId, InvNo, InvDate, MOP, Party, BillAmt, Cancelled, InvNo + CAST(InvDate AS varchar(11)) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblOrder where VchTYpeID=" & vchtypeID & " Order by INvdate desc,AutoNum DESC"
                    Case 7, 8, 9, 10
                        ' Unlike the other branches, this query has no TOP, so it returns every
                        ' account voucher of the type, joined to tblLedger to show the ledger
                        ' code. Rows are ordered by date and then BillTime, newest first.
                        strLastQuery = " SELECT        dbo.tblAccVoucher.InvId, dbo.tblAccVoucher.InvNo, dbo.tblAccVoucher.InvDate, dbo.tblLedger.LedgerCode, dbo.tblAccVoucher.DebitCredit, dbo.tblAccVoucher.BillAmt FROM            dbo.tblAccVoucher INNER JOIN " &
                                       " dbo.tblLedger ON dbo.tblAccVoucher.ACCLedgerID = dbo.tblLedger.LID where VchTYpeID=" & vchtypeID & " Order by dbo.tblAccVoucher.InvDate Desc,BillTime Desc"
                    Case 20
                        ' The repacking query has no MOP or Party column, so its AnyWhere value
                        ' joins only the number, date and amount.
                        strLastQuery = " SELECT        TOP (1) InvId, InvNo, InvDate,  BillAmt, Cancelled, InvNo + CAST(InvDate AS varchar(11)) + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblrepacking where VchTYpeID=" & vchtypeID & " Order by INvdate desc,AutoNum DESC"

                End Select
                ' The data source and rows are cleared before the new query loads, so an unmatched
                ' parent ID leaves an empty grid rather than the previous list.
                DGVExplorer.DataSource = Nothing
                DGVExplorer.Rows.Clear()
                If strLastQuery <> "" Then
                    loadcontrol(DGVExplorer, strLastQuery, False, False, False, True)
                End If

            End If
            ' Styling runs after either branch, whether or not a query was loaded, so the explorer
            ' keeps one look for every list.
            DGVExplorer.Refresh()
            DGVExplorer.BackgroundColor = My.Settings.MyBGColor
            DGVExplorer.EnableHeadersVisualStyles = False
            DGVExplorer.ColumnHeadersVisible = True
            DGVExplorer.RowHeadersVisible = False
            DGVExplorer.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyBGColor
            DGVExplorer.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyBGColor
            DGVExplorer.DefaultCellStyle.SelectionBackColor = Color.Orange
            DGVExplorer.DefaultCellStyle.SelectionForeColor = Color.White
            ' The check on the column count keeps the only column visible when a query returns a
            ' single column.
            If DGVExplorer.Columns.Count > 1 Then
                DGVExplorer.Columns(0).Visible = False
            End If
            ' The font size setting is converted to Single because the Font constructor takes its
            ' size as a Single.
            DGVExplorer.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            DGVExplorer.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            ' GridDefaults runs after all the settings above, so anything it sets takes effect
            ' over them.
            Dim p As New WindowStyles
            p.GridDefaults(DGVExplorer)
        Catch ex As Exception
            ' Any error is shown as an information message and not rethrown, so the caller
            ' continues with whatever the grid holds.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Reports whether any stock row already uses strBatchCode as its BatchCode. On a match it also
    ''' returns that item's code through StrItemName; when there is no match the name is left empty.
    ''' </summary>
    Public Function isDuplicateBatchExists(ByVal strBatchCode As String, ByRef StrItemName As String) As Boolean

        Try
            Dim sysdt As sqlControl
            sysdt = New sqlControl
            ' The result and the ByRef name are reset before querying, so a caller reusing
            ' variables never sees values from an earlier call.
            isDuplicateBatchExists = False
            StrItemName = ""
            ' Stock rows are joined to the item master on ItemId to read the item code. Single
            ' quotes in the batch value are doubled so it stays one SQL literal, for example AB'1
            ' becomes AB''1.
            sysdt.Open("Select ItemCode from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.BatchCode = '" & Replace(strBatchCode, "'", "''") & "'")

            ' Only the first matching row is read, so if several items share the batch, the code
            ' of whichever row comes first is reported.
            If Not sysdt.eof Then
                StrItemName = sysdt.fields("ItemCode").ToString
                isDuplicateBatchExists = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' The function-name variable holds the result, so after an error this returns False, the
        ' value set before the query.
        Return isDuplicateBatchExists
    End Function
    ''' <summary>
    ''' Works like isDuplicateBatchExists, but matches on the stock BatchUnique column instead of
    ''' BatchCode.
    ''' </summary>
    Public Function isDuplicateBatchUniqueExists(ByVal strBatchCode As String, ByRef StrItemName As String) As Boolean

        Try
            Dim sysdt As sqlControl
            sysdt = New sqlControl
            isDuplicateBatchUniqueExists = False
            StrItemName = ""
            ' This uses the same join and quote doubling as the BatchCode check, so only the
            ' filtered column differs between the two functions.
            sysdt.Open("Select ItemCode from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.BatchUnique = '" & Replace(strBatchCode, "'", "''") & "'")

            If Not sysdt.eof Then
                StrItemName = sysdt.fields("ItemCode").ToString
                isDuplicateBatchUniqueExists = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' After a caught error the warning has already been shown and False is returned, so
        ' callers treat a failed check as no duplicate.
        Return isDuplicateBatchUniqueExists
    End Function




End Module
