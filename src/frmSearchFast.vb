' Hosts a borderless search window that lists either master records or vouchers of one voucher
' type, lets the user narrow the list by typing, and hands the selected row's key to other forms
' for editing, deletion or analysis. SetFormType is the entry point: it picks a SQL query from the
' form-type text or from the voucher type's parent ID, opens it through rsbind, binds the grid and
' rebuilds the search-column list. The public MSearch and MVchtype fields it sets are the shared
' state that the edit, new, delete, refresh and extra-button handlers read later. Each query is
' expected to put the record key in the first column and a concatenated AnyWhere column last,
' because the grid hides both and the search box and key-reading buttons depend on those
' positions. BeginPrint splits the grid into page tiles that PrintPage draws one per call, and the
' Excel routines write and read a sheet whose headers sit on row 6 with data from row 7.
Imports System.IO
Imports System.Drawing.Printing

Public Class frmSearchFast
    ''' <summary>
    ''' Describes one printed tile of the grid: the run of columns starting at startCol and the run
    ''' of rows starting at startRow that fit together on one sheet.
    ''' </summary>
    Private Structure pageDetails
        Public columns As Integer
        Public rows As Integer
        Public startCol As Integer
        Public startRow As Integer
        Public second As Integer
    End Structure
    ''' <summary>
    ''' Tiles keyed by page number in row-major order, key = verticalBand * maxPagesWide +
    ''' horizontalBand; with two pages wide, keys 0 and 1 are the top band and 2 and 3 the next.
    ''' Rebuilt by BeginPrint and read by PrintPage.
    ''' </summary>
    Private pages As Dictionary(Of Integer, pageDetails)
    ''' <summary>
    ''' Consumed by SetColumnWidth in column order; an empty value means fill mode instead of fixed
    ''' widths.
    ''' </summary>
    Private mColWidths As String  'String containing column widths for report
    ''' <summary>
    ''' Set in BeginPrint as the highest key of the column pass plus one.
    ''' </summary>
    Private maxPagesWide As Integer    'Number of pages wide to print
    ''' <summary>
    ''' Derived in BeginPrint as pages.Count \ maxPagesWide once the row pass has added every band.
    ''' </summary>
    Private maxPagesTall As Integer    'Number of pages tall to print
    ''' <summary>
    ''' Holds the result set of the current search; SetFormType opens it and binds the grid to its
    ''' bsData, and the search box sends its filter expression to this same instance, so both must
    ''' share it.
    ''' </summary>
    Dim rsbind As New sqlControl
    ''' <summary>
    ''' Win32 imports used by the mouse-down handler to start a window move.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Sent together with HT_CAPTION, this message makes Windows treat the click as if it had
    ''' landed on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    ''' <summary>
    ''' Public state filled by SetFormType and read by the button handlers: form-type text, active
    ''' query, extra WHERE fragment, search field list and voucher type IDs. btnRefresh passes these
    ''' back into SetFormType, so they must survive between calls.
    ''' </summary>
    Public MSearchFormtype As String
    Public MSearchQuery As String
    Public MFilterToAppendInquery As String
    Public MSearchFields As String
    Public MVchtypeID As Integer
    Public MParentVchtypeID As Integer
    ''' <summary>
    ''' Lets the user drag the window by its background or bottom panel. ReleaseCapture first drops
    ''' the mouse capture the control took on the press, then the caption message hands the drag to
    ''' Windows' own move loop; without the release the move would not start.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, tblBottomPanel.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub
    ''' <summary>
    ''' Applies colours and language, enlarges the grid for touch screens, then sets the date
    ''' pickers from the DefaultDatePeriodForSearch setting. Any failure is shown once in a message
    ''' box and the form still opens.
    ''' </summary>
    Private Sub frmSearchFast_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim mywindowstyle As WindowStyles = New WindowStyles
            mywindowstyle.changewindowColor(Me, tlpBottomPanel)
            ' Kept in its own Try so a language failure is reported on its own while the colour
            ' and date defaults below still run.
            Try 'Declare the language 
                Dim mLanguage = New mylanguage
                mLanguage.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Me.BackColor = My.Settings.MyContrastColor
            cboSearchType.SelectedIndex = 0
            ' Touch mode uses a 16-point font and rows at least 50 pixels high so each row is
            ' large enough to tap.
            If DCSApp.blnTouchScreen Then
                DGVsearch.Font = New System.Drawing.Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                DGVsearch.RowTemplate.MinimumHeight = 50
            End If
            Dim DefaultDatePeriodForSearch As String
            DefaultDatePeriodForSearch = AppSettingsManage("DefaultDatePeriodForSearch", False, "")
            ' The setting and each case label are upper-cased before comparison, so the match
            ' ignores case; an unknown or empty setting leaves the pickers at their design-time
            ' values.
            Select Case DefaultDatePeriodForSearch.ToUpper
                Case "Current Date".ToUpper
                    dtpFrom.Value = DCSApp.AppDate
                    dtpTo.Value = DCSApp.AppDate
                Case "Current Month".ToUpper
                    ' Builds the first of the month from dtpFrom's current month and year, using
                    ' the abbreviated month name so CDate can parse the dd-MMM-yyyy shape; a
                    ' picker showing a day in March becomes the 1st of March of that year. The end
                    ' of the range is AppDate.
                    dtpFrom.Value = CDate("01" & "-" & MonthName(Month(dtpFrom.Value), True) & "-" & CStr(Year(dtpFrom.Value)))
                    dtpTo.Value = DCSApp.AppDate
                Case "Current Financial Year".ToUpper
                    dtpFrom.Value = DCSApp.FyStartDate
                    dtpTo.Value = DCSApp.AppDate
                Case "Custom".ToUpper
                    ' Pickers are set to AppDate first, and GetSetting also falls back to AppDate,
                    ' so a range that btnRefresh never stored still opens on the application date.
                    dtpFrom.Value = DCSApp.AppDate
                    dtpTo.Value = DCSApp.AppDate
                    dtpFrom.Value = GetSetting("SynoTia", "SearchDate", "FromDate", DCSApp.AppDate)
                    dtpTo.Value = GetSetting("SynoTia", "SearchDate", "ToDate", DCSApp.AppDate)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Called with a form-type text and voucher type ID, it chooses the query, runs it, binds the
    ''' grid and rebuilds the search-column list. vchtypeID 0 means a master list chosen by the
    ''' vchtype text; any other ID selects a voucher list chosen by that type's parent ID. The date
    ''' range always comes from dtpFrom and dtpTo. Errors reset the cursor and are shown in a
    ''' message box.
    ''' </summary>
    Public Sub SetFormType(ByVal Myform As Form, ByVal mySearchQuery As String, ByVal vchtype As String, ByVal vchtypeID As Integer, ByVal FilterToAppendInquery As String, ByVal FromDate As Date, ByVal ToDate As Date)
        Try
            Cursor = Cursors.WaitCursor
            ' Start time for the load-duration label set near the end.
            Dim mStartTime As Date = System.DateTime.Now
            ' Starts at 0 on every call, so the ParentID lookup in the voucher branch always runs.
            Dim mParentVchType As Long
            MSearchQuery = mySearchQuery
            MFilterToAppendInquery = FilterToAppendInquery
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
            ' A non-empty extra filter pins the range to the single day AppDate and locks both
            ' pickers, so the caller's filter is applied to that one day only.
            If FilterToAppendInquery.Trim <> "" Then
                dtpFrom.Value = DCSApp.AppDate
                dtpTo.Value = DCSApp.AppDate
                dtpFrom.Enabled = False
                dtpTo.Enabled = False
            End If
            ' Date clause appended to voucher queries after the type test and extra filter; with
            ' both pickers on AppDate it contains the same dd-MMM-yyyy day twice, which covers one
            ' day. It names InvDate, so only queries on tables with that column append it.
            Dim mVchdateCriteria As String = " and InvDate Between '" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpTo.Value, "dd-MMM-yyyy") + "' "
            lblcaption.Text = "Search " & vchtype
            MSearchFormtype = vchtype
            Call FillVoucherstogrid(MSearchFormtype, DGVsearch, vchtypeID)
            ' Voucher IDs are cleared here and set again only in the voucher branch, so master
            ' lists leave both at 0, which the edit, delete and extra-button handlers use to tell
            ' the two kinds apart.
            MParentVchtypeID = 0
            MVchtypeID = 0
            ' Called without captions first to hide all four extra buttons; only the cases below
            ' that need them show captions again.
            FillBottomButtonCaption()
            ' Master branch: the query is picked by the upper-cased form-type text. Each query
            ' returns the key first and an AnyWhere column last that joins the searchable text
            ' fields for free-text search; a form type with no case here keeps whatever
            ' MSearchQuery the caller passed in.
            If vchtypeID = 0 Then
                Select Case MSearchFormtype.ToUpper
                    Case "MasterSettings".ToUpper
                        MSearchQuery = "Select VchTypeID      ,VchType      ,ActiveStatus      ,SortOrder,ShortKey,VchType as AnyWhere  FROM tblVchType where parentID >=500 and parentID<600 and parentID not in(510) order by SortOrder"
                    Case "UNIT"
                        MSearchQuery = "SELECT TOP (1000) [UnitID]       ,[UnitName]      ,[DefaultUnitName]      ,[DefaultUnitConv]      ,[AlterUnitName]      ,[AlterUnitConv]      ,[Alter2UnitName]       ,[Alter2UnitConv] ,UnitName as Anywhere                       FROM  [tblUnit] Order by UnitName"
                    Case "ItemMaster".ToUpper
                        MSearchQuery = "SELECT      ItemID,  ItemCode, ItemName, Rack, ItemNameUniCode, Description, ItemCode+ ItemName+ Rack+ ItemNameUniCode+ Description AS AnyWhere  FROM            dbo.tblItemMaster    Order by ItemCode  "
                        ' Item lists get four analysis buttons, which btn1_Click maps to
                        ' Loadwindow modes 0, 1, 3 and 4.
                        FillBottomButtonCaption("History", "SaleVSPur", "Profit", "Movement")
                    Case "MANUFACTURER"
                        MSearchQuery = "SELECT      mnfID,  MnfName , DiscPer,MnfName as Anywhere FROM            dbo.tblManufacturer    Order by MnfName  "
                    Case Convert.ToString("Machine").ToUpper.Trim
                        MSearchQuery = "SELECT      mnfID,  MnfName 'MachineName', DiscPer,MnfName as Anywhere FROM            dbo.tblManufacturer    Order by MnfName  "
                    Case "CUSTOMER", "SUPPLIER"
                        ' The upper-cased form type is used as the ledger group name, so a
                        ' CUSTOMER list shows only ledgers whose groupName is CUSTOMER.
                        MSearchQuery = "SELECT LID ,LedgerName ,LedgerCode,Phone ,MobileNo ,EmailAddress,Address, LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address as AnyWhere  FROM tblLedger where groupName='" & MSearchFormtype.ToUpper & "'  order by LedgerName "
                    Case "LEDGER"
                        MSearchQuery = "SELECT LID ,LedgerName ,LedgerCode,Phone ,MobileNo ,EmailAddress,Address, LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address as AnyWhere  FROM tblLedger order by LedgerName "
                    Case "TAXLEDGER"
                        MSearchQuery = "SELECT LID ,LedgerName ,LedgerCode, TaxParameter,TaxParameterType, IGSTTaxPer as TaxPer , LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address as AnyWhere  FROM tblLedger where isnull(TaxParameter,'DEFAULT')<>'DEFAULT'  order by LedgerName "
                    Case Convert.ToString("ACCOUNTGROUP").ToUpper.Trim
                        MSearchQuery = "SELECT  AccountGroupID       ,AccountGroup      ,Nature, AccountGroup+Nature as AnyWhere FROM   tblAccountGroup  "
                    Case Convert.ToString("TAXCLASS").ToUpper.Trim
                        ' The tax columns depend on the tax mode: 1 gives the cess and Vat
                        ' columns, 2 the three GST rates plus flood cess, and any other mode
                        ' leaves the query unchanged.
                        If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                            MSearchQuery = "Select TaxClassID,TaxName,CessPer,Vat,Taxname as Anywhere from tblTaxClass"
                        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                            MSearchQuery = "Select TaxClassID,TaxName,SGSTTaxPer,CGSTTaxPer,IGSTTaxPer,FloodCessPer,TaxName as AnyWhere from tblTaxClass  "
                        End If
                    Case Convert.ToString("ProductGroup").ToUpper.Trim
                        MSearchQuery = "SELECT PGID ,PGName,PGDiscPer, PGName as Anywhere FROM tblProductGroup  Order by PGName"
                    Case Convert.ToString("LINENO").ToUpper.Trim
                        MSearchQuery = "SELECT PGID ,PGName  'LineNo',PGDiscPer, PGName as Anywhere FROM tblProductGroup  Order by PGName"
                    Case Convert.ToString("CATEGORY").ToUpper.Trim
                        MSearchQuery = "SELECT CategoryID ,Category ,CatDiscPer,Category as AnyWhere FROM tblCategories Order by Category"
                    Case Convert.ToString("DEPARTMENT").ToUpper.Trim
                        MSearchQuery = "SELECT DepartmentID ,Department,Description,Department as AnyWhere FROM tblDepartment Order by Department"
                    Case Convert.ToString("HSNCode").ToUpper.Trim
                        MSearchQuery = " SELECT hsnid,HSNCODE ,HSNDECRIPTION,StockOrService,HSNDECRIPTION+HSNCODE as AnyWhere FROM tblHSNCode  where HSNID>=0 order by HSNCODE"
                    Case Convert.ToString("TaxClass").ToUpper.Trim
                        MSearchQuery = " SELECT TaxClassID,TaxClass,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,blnCessOnTax,CompCessQty,PSTPer,RateInclusive,RateInclusivePurchase,TaxClass as AnyWhere FROM tblTaxClass order by TaxClassID"
                    Case Convert.ToString("CostCentre").ToUpper.Trim
                        MSearchQuery = " SELECT CCID,Ccname, Ccname  as AnyWhere FROM tblCostCentre  order by CCID"
                    Case Convert.ToString("Ledger").ToUpper.Trim
                        MSearchQuery = "SELECT LID ,LedgerName ,LedgerCode,Phone ,MobileNo ,EmailAddress,Address, LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address as AnyWhere  FROM tblLedger  order by LedgerName"
                    Case Convert.ToString("AGENT").ToUpper.Trim
                        MSearchQuery = "SELECT AgentID,AgentCode,AgentName,Area+AgentCode+AgentName+Area as AnyWhere FROM tblAgent order by AgentCode"
                    Case Convert.ToString("STATE").ToUpper.Trim
                        ' Restricted to the states of DCSApp.CountryID.
                        MSearchQuery = "SELECT StateId,StateCode,State,Country,State+StateCode as AnyWhere FROM tblStates where CountryID=" & DCSApp.CountryID & " order by State"
                    Case Convert.ToString("TAXMODE").ToUpper.Trim
                        MSearchQuery = "SELECT TaxModeID,TaxMode,SortNo,TaxMode as Anywhere FROM tblTaxMode order by TaxMode"
                    Case Convert.ToString("CUSTOMER").ToUpper.Trim
                        MSearchQuery = " SELECT  LID ,LName as ledgerCode,LAliasName as ledgerName,GroupName" & vbTab & ",Address,Phone,Email,MobileNo,ActiveStatus,CurrentBalance,LName +LAliasName +Address,Phone,Email,MobileNo,ActiveStatus,CurrentBalance as Anywhere FROM tblLedger where AccountGroupID  in (10)  Order by LName"
                    Case Convert.ToString("SUPPLIER").ToUpper.Trim
                        MSearchQuery = " SELECT  LID ,LName as ledgerCode,LAliasName as ledgerName,GroupName" & vbTab & ",Address,Phone,Email,MobileNo,ActiveStatus,CurrentBalance,LName +LAliasName +Address,Phone,Email,MobileNo,ActiveStatus,CurrentBalance as Anywhere FROM tblLedger where AccountGroupID  in (11) "
                    Case Convert.ToString("VOUCHERTYPE").ToUpper.Trim, Convert.ToString("VOUCHER TYPE").ToUpper.Trim
                        Dim qstring As String
                        ' The returned text is pasted straight after 1005 inside the IN list, so
                        ' it must be empty or begin with a comma for the SQL to stay valid.
                        qstring = getoptionalvoucherIDlist()
                        MSearchQuery = "Select VchTypeID      ,VchType      ,SortOrder,ShortKey,case ActiveStatus when 0 then 'Inactive' else 'Active' end as ActiveStatus,VchType as AnyWhere  FROM tblVchType where ParentID in(1,2,3,4,5,6,7,8,9,10,14,15,16,40,41,1005" & qstring & ") order by SortOrder"
                    Case UCase("Cost Centre"), UCase("Cost Center")
                        MSearchQuery = " Select CCID,CCname from tblcostCentre as Anysearh "
                    Case Convert.ToString("EMPLOYEE").ToUpper.Trim
                        MSearchQuery = " SELECT  EmpID ,Name ,Address ,PhNo,Name+Address+PhNo  as AnyWhere FROM tblEmployee    "
                    Case Convert.ToString("EMPLOYEECATEGORY").ToUpper.Trim
                        MSearchQuery = " SELECT  CategoryID ,Category, Category  as AnyWhere FROM tblPayCategories    "
                    Case Convert.ToString("User").ToUpper.Trim
                        MSearchQuery = " SELECT UserID,UserName ,HintQuestion,UserName+HintQuestion  as AnyWhere FROM  tblUserMaster "
                    Case Convert.ToString("User Group").ToUpper.Trim, Convert.ToString("UserGroup").ToUpper.Trim
                        MSearchQuery = " SELECT ID       ,GroupName,GroupName as AnyWhere   FROM tblUserGroupMaster "
                    Case Convert.ToString("Currency").ToUpper.Trim
                        MSearchQuery = "SELECT  [ID]       ,[CurrencyName]      ,[Exchangerate]      ,[CurrencyValue]    ,CurrencyName   as Anywhere                FROM [tblCurrencyConversion] Order by CurrencyName"
                    Case Convert.ToString("CurrencyExchange").ToUpper.Trim, Convert.ToString("Currency Exchange").ToUpper.Trim
                        MSearchQuery = "SELECT CurrencyDetailID      ,VchDate      ,Conversion ,Conversion as AnyWhere   FROM tblCurrencyDetail "
                    Case Convert.ToString("SMS Sheme").ToUpper.Trim, Convert.ToString("SMS Sheme").ToUpper.Trim
                        MSearchQuery = "SELECT distinct  SMSSchID ,SMSName ,APIString,SMSName as AnyWhere   FROM tbltransSMSScheme "
                    Case Convert.ToString("Area").ToUpper.Trim
                        MSearchQuery = "SELECT distinct  AreaID ,Area ,Remarks, Area as AnyWhere   FROM tblArea "
                    Case Convert.ToString("MessagingMaster").ToUpper.Trim
                        MSearchQuery = "SELECT distinct  UniqueId ,MessagingAppName ,MessageSubject, MessageBody,MessagingAppName as AnyWhere   FROM tblMessagingMaster"
                    Case Convert.ToString("GroupItem").ToUpper.Trim
                        MSearchQuery = "SELECT DISTINCT TOP (1000) dbo.tblGroupItemMaster.ID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName,ItemCode +Itemname as AnyWhere FROM            dbo.tblGroupItemMaster INNER JOIN dbo.tblItemMaster ON dbo.tblGroupItemMaster.FinishedItemID = dbo.tblItemMaster.ItemID ORDER BY dbo.tblItemMaster.ItemCode"
                End Select
            Else
                ' Parent ID is read from tblvchtype; Val turns a missing or non-numeric result
                ' into 0, which matches no case below and leaves the query as passed in.
                If mParentVchType = 0 Then
                    mParentVchType = Val(GetTableValue("tblvchtype", "ParentID", "Where VchTypeID=" & vchtypeID).ToString)
                End If
                ' Stored so the delete and extra-button handlers can branch on the voucher family
                ' without another lookup.
                MParentVchtypeID = mParentVchType
                MVchtypeID = vchtypeID
                ' Each parent family reads its own table, always filtered to this voucher type,
                ' the caller's extra fragment and the date clause, newest first.
                ' FilterToAppendInquery is pasted directly after the type test, so it must be
                ' empty or start with a conjunction such as ' and '.
                Select Case mParentVchType
                    ' Sales families add Email and SMS buttons and expose the Email column that
                    ' btn1_Click reads for mailing.
                    Case 1, 3, 18, 44  'SalesWindow
                        FillBottomButtonCaption("Email", "SMS")
                        MSearchQuery = " SELECT   TOP (100) PERCENT InvId, InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, MOP, Party+PartyCode as Party,cast(MobileNo as varchar) as MobileNo,Email, cast(BillAmt as varchar) as BillAmt ,isnull(IntegrityStatus,'') as Success,case when cancelled=0 then 'No' else 'Yes' end as  Cancelled, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + MOP + Party+PartyCode + MobileNo + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblSales where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 2, 4  'PurchaseWindow
                        MSearchQuery = " SELECT        TOP (100) PERCENT InvId, InvNo, cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, MOP, Party, cast(BillAmt as varchar) as BillAmt,isnull(IntegrityStatus,'') as Success, case when cancelled=0 then 'No' else 'Yes' end as Cancelled , InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblPurchase where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 5, 6, 16, 41, 1005
                        MSearchQuery = " SELECT        TOP (100) PERCENT InvId, InvNo, cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, MOP, Party, cast(BillAmt as varchar) as BillAmt,isnull(IntegrityStatus,'') as Success, case when cancelled=0 then 'No' else 'Yes' end as  Cancelled, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblStockJournal where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 14, 15, 90  'OrderWindow
                        MSearchQuery = " SELECT        TOP (100) PERCENT InvId, InvNo, cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, MOP, Party, cast(BillAmt as varchar) as BillAmt,isnull(IntegrityStatus,'') as Success, case when cancelled=0 then 'No' else 'Yes' end as  Cancelled, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + MOP + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblOrder where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 40  'Boardrate
                        ' Board rates join the cost centre for its name and are ordered by InvID
                        ' rather than by date.
                        MSearchQuery = "  SELECT        TOP (100) PERCENT InvId,InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate,c.CCName,MachineModel,format(cast(InvTime as datetime2), N'hh:mm tt') as InvTime, cast(format(InvDate,'dd-MMM-yyyy') as varchar) + MachineModel as AnyWhere from tblBoardRateMaster b inner join tblCostCentre c on b.ccid=c.CCID where VchTypeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INVID desc"
                    Case 7, 8, 9, 10
                        MSearchQuery = " SELECT    TOP (100) PERCENT InvId, InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as VoucherDate, Party, cast(BillAmt as varchar) as BillAmt,case when cancelled=0 then 'No' else 'Yes' end as  Cancelled, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + Party + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblAccVoucher where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 88
                        MSearchQuery = " SELECT        TOP (100) PERCENT InvId, InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar)  AS AnyWhere FROM            dbo.tblBatchShift where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 77
                        ' Offers are listed newest ID first with no voucher-type or date filter.
                        MSearchQuery = " SELECT        TOP (100) PERCENT Id, OfferName,cast(format(OfferStartDate,'dd-MMM-yyyy') as varchar) as OfferStartDate ,cast(format(OfferEndDate,'dd-MMM-yyyy') as varchar) as OfferEndDate, OfferName + CAST(OfferStartDate AS varchar(50)) + CAST(OfferEndDate AS varchar(50))  AS AnyWhere FROM            dbo.tbloffer  Order by ID DESC"
                    Case 20
                        MSearchQuery = " SELECT        TOP (100) PERCENT InvId, InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate, case when cancelled=0 then 'No' else 'Yes' end as  Cancelled, InvNo + cast(format(InvDate,'dd-MMM-yyyy') as varchar) + CAST(BillAmt AS varchar(50)) AS AnyWhere FROM            dbo.tblRepacking where VchTYpeID=" & vchtypeID & FilterToAppendInquery & mVchdateCriteria & " Order by INvdate desc,AutoNum DESC"
                    Case 89
                        ' Latest 30 counter issues by issue date, with the user name joined in;
                        ' not filtered by voucher type or date.
                        MSearchQuery = " SELECT        TOP (30) dbo.tblCounterMaster.CounterID, dbo.tblCounterMaster.SystemName, dbo.tblUserMaster.UserName, cast(format(dbo.tblCounterMaster.IssueDate,'dd-MMM-yyyy') as varchar) as IssueDate,format(cast(dbo.tblCounterMaster.IssueTime as time), N'hh:mm tt') as IssueTime, cast(dbo.tblCounterMaster.IssueAmount as varchar) as IssueAmount,cast(format(tblCounterMaster.ReceiptDate,'dd-MMM-yyyy') as varchar) as ReceiptDate, format(cast(tblCounterMaster.ReceiptTime as time), N'hh:mm tt') as ReceiptTime , cast(dbo.tblCounterMaster.ReceiptAmount as varchar) as ReceiptAmount,cast(ExcessShort as varchar) as ExcessShort FROM            dbo.tblCounterMaster LEFT OUTER JOIN dbo.tblUserMaster ON dbo.tblCounterMaster.UserID = dbo.tblUserMaster.UserID ORDER BY dbo.tblCounterMaster.IssueDate desc "
                    Case 102
                        ' Cash payment counter rows are listed by InvID without type or date
                        ' filters.
                        MSearchQuery = " select invID,InvNo,cast(format(InvDate,'dd-MMM-yyyy') as varchar) as TransactionDate,INvNos,SalesTotal,ReturnTotal,TotalAmount from  tblCashPaymentCounter Order by InvID"
                End Select
            End If
            ' Fallback when nothing above set a query: TOP 0 returns no rows but still yields a
            ' column structure, so the grid and search list are built empty instead of failing.
            If MSearchQuery = "" Then MSearchQuery = "SELECT top 0 LID ,LedgerName ,LedgerCode,Phone ,MobileNo ,EmailAddress,Address, LedgerName+LedgerCode+Phone+MobileNo+EmailAddress+Address as AnyWhere  FROM tblLedger where groupName='" & MSearchFormtype.ToUpper & "'  order by LedgerName "
            MSearchFields = ""
            If MSearchQuery <> "" Then
                ' The same rsbind instance is reopened on every call, and the search box filters
                ' that result afterwards.
                rsbind.Open(MSearchQuery)
                cboSearchType.Items.Clear()
                ' Item 0 is always AnyWhere, which txtSearch2_TextChanged recognises by index
                ' rather than by name.
                cboSearchType.AddItem("AnyWhere", 0, "String", -1)
                ' Search columns are added only when the result has at least one row; an empty
                ' result leaves AnyWhere as the only choice.
                If Not rsbind.eof Then
                    For cncounter As Integer = 0 To rsbind.FieldCount - 1
                        ' Key-like columns INVID, ID and VCHID are not offered as search fields;
                        ' the test compares upper-cased names, so InvId is excluded too.
                        If UCase(rsbind.FieldName(cncounter)) <> "INVID" And UCase(rsbind.FieldName(cncounter)) <> "ID" And UCase(rsbind.FieldName(cncounter)) <> "VCHID" Then
                            ' Columns named like dates get kind 2 whatever their type; the voucher
                            ' queries cast their dates to varchar as TransactionDate or
                            ' VoucherDate, so those fall to the type-based choice below.
                            If (UCase(rsbind.FieldName(cncounter)) = "INVDATE" Or UCase(rsbind.FieldName(cncounter)) = "VCHDATE" Or UCase(rsbind.FieldName(cncounter)) = "TRDATE" Or UCase(rsbind.FieldName(cncounter)) = "EXPDATE" Or UCase(rsbind.FieldName(cncounter)) = "EXPIRYDATE") Then
                                cboSearchType.AddItem(rsbind.FieldName(cncounter), 2, rsbind.sqlDT.Columns(0).DataType.Name, -1)
                            Else
                                ' The second AddItem argument groups type names: numeric names
                                ' give 1, Boolean 3, Byte, SByte, Char and String 0, DateTime and
                                ' TimeSpan 2. A type name outside these lists adds no search item,
                                ' though the field is still appended to MSearchFields.
                                Select Case rsbind.sqlDT.Columns(0).DataType.Name
                                    Case "Decimal", "Double", "Int16", "Int32", "Int64", "UInt16", "UInt32", "UInt64", "Single"
                                        cboSearchType.AddItem(rsbind.FieldName(cncounter), 1, rsbind.sqlDT.Columns(0).DataType.Name, -1)
                                    Case "Boolean"
                                        cboSearchType.AddItem(rsbind.FieldName(cncounter), 3, rsbind.sqlDT.Columns(0).DataType.Name, -1)
                                    Case "Byte", "SByte", "Char", "String"
                                        cboSearchType.AddItem(rsbind.FieldName(cncounter), 0, rsbind.sqlDT.Columns(0).DataType.Name, -1)
                                    Case "DateTime", "TimeSpan"
                                        cboSearchType.AddItem(rsbind.FieldName(cncounter), 2, rsbind.sqlDT.Columns(0).DataType.Name, -1)
                                End Select
                            End If
                            ' Fields are joined with a ' ' separator; with InvNo and MOP the loop
                            ' leaves "InvNo + ' ' +  MOP + ' ' +  " and the trim below cuts the
                            ' last four characters to "InvNo + ' ' +  MOP + ' '".
                            MSearchFields = MSearchFields & rsbind.FieldName(cncounter) & " + ' ' +  "
                        End If
                    Next
                End If
                If MSearchFields.Length > 0 Then MSearchFields = Strings.Left(MSearchFields, MSearchFields.Length - 4)
                If cboSearchType.Items.Count > 0 Then cboSearchType.SelectedIndex = 0
                ' Binding raises DataBindingComplete, which hides column 0, the record key.
                DGVsearch.DataSource = rsbind.bsData
                DGVsearch.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                ' The last column is the AnyWhere helper, kept in the data for filtering but
                ' hidden from view.
                DGVsearch.Columns(DGVsearch.Columns.Count - 1).Visible = False
            End If
            ' Seconds is only the seconds component of the elapsed span (0 to 59), so a load under
            ' one second reports 0.
            If DGVsearch.Rows.Count > 0 Then
                Dim myendtime As Date = System.DateTime.Now
                Dim myspendtime As TimeSpan = myendtime - mStartTime
                Dim mInSeconds As Integer = myspendtime.Seconds()
                lblTotalcount.Text = DGVsearch.Rows.Count & " Items Loaded In " & mInSeconds & " Seconds"
            End If
            ' Set after the timing label so columns keep sizing to their content while staying
            ' resizable by the user.
            DGVsearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            DGVsearch.AllowUserToResizeColumns = True
            Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Applies mColWidths in column order: "80,120,60" sets columns 0, 1 and 2 to 80, 120 and 60
    ''' pixels, with Val reading each piece. An empty string switches to fill mode instead. Any
    ''' exception, such as more widths than columns, is swallowed and leaves the widths already set.
    ''' </summary>
    Private Sub SetColumnWidth()
        Try
            If mColWidths = "" Then
                DGVsearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Else

                For i As Integer = 0 To mColWidths.Split(","c).Count - 1
                    DGVsearch.Columns(i).Width = Val(mColWidths.Split(","c)(i))
                Next
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hides all four extra buttons, then shows each one whose caption is non-empty; captions are
    ''' positional, so an empty caption2 with a set caption3 leaves a gap where btn2 would be.
    ''' </summary>
    Public Sub FillBottomButtonCaption(Optional ByVal caption1 As String = "", Optional ByVal caption2 As String = "", Optional ByVal caption3 As String = "", Optional ByVal caption4 As String = "")
        btn1.Visible = False
        btn2.Visible = False
        btn3.Visible = False
        btn4.Visible = False
        If caption1.ToString <> "" Then
            btn1.Text = caption1.ToString
            btn1.Visible = True
        End If
        If caption2.ToString <> "" Then
            btn2.Text = caption2.ToString
            btn2.Visible = True
        End If
        If caption3.ToString <> "" Then
            btn3.Text = caption3.ToString
            btn3.Visible = True
        End If
        If caption4.ToString <> "" Then
            btn4.Text = caption4.ToString
            btn4.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Filters the bound result as the user types. Index 0 searches the hidden AnyWhere column; any
    ''' other selection uses the combo text as the column name. Apostrophes are doubled for the LIKE
    ''' literal, so typing it's gives '%it''s%'. Exceptions are ignored so a bad filter never
    ''' interrupts typing.
    ''' </summary>
    Private Sub txtSearch2_TextChanged(sender As Object, e As EventArgs) Handles txtSearch2.TextChanged
        Try
            Dim mFieldType As String = ""
            Dim mstringLike As String = ""
            If cboSearchType.SelectedIndex = 0 Then
                rsbind.Filter(String.Format("AnyWhere  like  '%{0}%' ", txtSearch2.Text.ToString.Replace("'", "''")))
            Else
                rsbind.Filter(cboSearchType.Text.ToString & "  like  '%" & txtSearch2.Text.Replace("'", "''") & "%' ")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The print button exports the grid through exportGridToCSV, labelled with the form type; the
    ''' PrintDocument1 handlers below form a separate printing path.
    ''' </summary>
    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        Try
            exportGridToCSV(DGVsearch, "Edit Window", MSearchFormtype, "", "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Runs once per print job before any page is drawn and builds the pages tile map. The first
    ''' pass splits columns into horizontal bands; the second splits rows into vertical bands and
    ''' copies the column split into every band, so PrintPage can draw tile k from pages(k) alone.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        Try
            ' With zero margins and OriginAtMargins, drawing starts at the paper corner, so the
            ' 20- and 50-unit offsets used in PrintPage are the only margins.
            PrintDocument1.OriginAtMargins = True
            PrintDocument1.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            'Calculate the number of pages.
            pages = New Dictionary(Of Integer, pageDetails)
            ' Usable width and height keep 40 units of slack, and the height also gains the
            ' criteria label's height; every band must stay below these limits.
            Dim totalWidth As Integer = Me.PrintDocument1.DefaultPageSettings.PrintableArea.Width - 40
            Dim totalHeight As Integer = Me.PrintDocument1.DefaultPageSettings.PrintableArea.Height - 40 + lblSearchCriteria.Height
            Dim currentPage As Integer = 0
            pages.Add(currentPage, New pageDetails())
            'Calculate the pages needed horizontally
            Dim colCount As Integer = 0
            ' Each horizontal band starts with the row-header width, because PrintPage draws that
            ' column on every tile.
            Dim accumulatedWidth As Integer = Me.DGVsearch.RowHeadersWidth
            For i As Integer = 0 To Me.DGVsearch.Columns.Count - 1
                ' Columns with zero width take no space and are skipped.
                If Val(Me.DGVsearch.Columns(i).Width) > 0 Then
                    ' Example: usable width 700, row header 40 and three columns of 300: 340 and
                    ' 640 fit, 940 does not, so page 0 gets 2 columns and page 1 starts at column
                    ' 2 with 1 column.
                    If accumulatedWidth + Me.DGVsearch.Columns(i).Width < totalWidth Then
                        accumulatedWidth = accumulatedWidth + Me.DGVsearch.Columns(i).Width
                        colCount = colCount + 1
                    Else
                        ' Closes the current tile with the columns counted so far, then opens the
                        ' next tile at column i with that column already counted.
                        pages(currentPage) = New pageDetails() With
                    {.columns = colCount, .rows = 0, .startCol = pages(currentPage).startCol}
                        accumulatedWidth = Me.DGVsearch.RowHeadersWidth + Me.DGVsearch.Columns(i).Width
                        colCount = 1
                        currentPage = currentPage + 1
                        pages.Add(currentPage, New pageDetails() With {.startCol = i})
                    End If
                    ' At the last column the open tile receives its count unless it already has
                    ' one.
                    If i = Me.DGVsearch.Columns.Count - 1 Then
                        If pages(currentPage).columns = 0 Then
                            pages(currentPage) = New pageDetails() With
                        {.columns = colCount, .rows = 0, .startCol = pages(currentPage).startCol}

                        End If
                    End If
                End If
            Next
            ' The column pass uses keys 0 to n-1 for the top band, so the highest key plus one is
            ' the number of pages across.
            maxPagesWide = pages.Keys.Max() + 1
            'Calculate the Pages needed vertically
            currentPage = 0
            Dim rowCount As Integer = 0
            Dim accumulatedHeight As Integer = Me.DGVsearch.ColumnHeadersHeight
            ' Stops at Rows.Count - 2, so the grid's final row is not placed on any tile; with
            ' fewer than two rows the loop does not run and every tile keeps 0 rows.
            For i As Integer = 0 To Me.DGVsearch.Rows.Count - 2
                ' Example: usable height 1000, header 30 and 25-unit rows: a row fits while the
                ' running total stays below 1000, so 38 rows fill a band and the 39th starts the
                ' next band with the header counted again.
                If accumulatedHeight + Me.DGVsearch.Rows(i).Height < totalHeight Then
                    accumulatedHeight = accumulatedHeight + Me.DGVsearch.Rows(i).Height
                    rowCount = rowCount + 1
                Else
                    ' Stamps the finished row count on every tile of the current band before
                    ' moving on.
                    pages(currentPage) = New pageDetails() With
                    {.columns = pages(currentPage).columns, .rows = rowCount, .startCol = pages(currentPage).startCol, .startRow = pages(currentPage).startRow}
                    For j As Integer = 1 To maxPagesWide - 1
                        pages(currentPage + j) = New pageDetails() With
                            {.columns = pages(currentPage + j).columns, .rows = rowCount, .startCol = pages(currentPage + j).startCol, .startRow = pages(currentPage).startRow}
                    Next
                    ' The next band's keys follow on; its tiles copy the column splits of band 0
                    ' (keys 0 to maxPagesWide-1) and start at row i.
                    currentPage = currentPage + maxPagesWide
                    For j As Integer = 0 To maxPagesWide - 1
                        pages.Add(currentPage + j, New pageDetails() With
                            {.columns = pages(j).columns, .startCol = pages(j).startCol, .startRow = i})
                    Next
                    accumulatedHeight = Me.DGVsearch.ColumnHeadersHeight + Me.DGVsearch.Rows(i).Height
                    rowCount = 1
                End If
                ' On the last row considered, tiles of the open band that still have 0 rows
                ' receive the remaining count.
                If i = Me.DGVsearch.Rows.Count - 2 Then
                    For j As Integer = 0 To maxPagesWide - 1
                        If pages(currentPage + j).rows = 0 Then
                            pages(currentPage + j) = New pageDetails() With
                        {.columns = pages(currentPage + j).columns, .rows = rowCount, .startCol = pages(currentPage + j).startCol, .startRow = pages(currentPage + j).startRow}

                        End If
                    Next
                End If
            Next
            ' Integer division; each band adds exactly maxPagesWide keys, so this is the number of
            ' bands.
            maxPagesTall = pages.Count \ maxPagesWide
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Called once per sheet by PrintDocument1. It draws tile lh: the criteria text, an empty
    ''' row-header column, that tile's column headers, then its cells, and returns with HasMorePages
    ''' set until the last tile is done.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' The criteria label's height decides where the grid begins; pageHeader.Bottom is 20
            ' plus that height.
            Dim pageHeader As New Rectangle(20, 20, Me.PrintDocument1.DefaultPageSettings.PrintableArea.Width, lblSearchCriteria.Height)
            Dim cellFormat As New StringFormat()
            cellFormat.Alignment = StringAlignment.Center
            cellFormat.LineAlignment = StringAlignment.Center

            e.Graphics.DrawString(lblSearchCriteria.Text, lblSearchCriteria.Font, Brushes.Black, pageHeader, cellFormat)

            ' Cells and the second header text are drawn left-aligned; the vertical centring set
            ' above stays.
            cellFormat.Alignment = StringAlignment.Near

            Dim headerBounds As New Rectangle(20, 20, Me.PrintDocument1.DefaultPageSettings.PrintableArea.Width, pageHeader.Bottom)
            e.Graphics.DrawString(lblSearchCriteria.Text, lblSearchCriteria.Font, Brushes.Black, headerBounds, cellFormat)
            Dim currentWidth As Integer = 50
            Dim currentHeight As Integer = pageHeader.Bottom

            ' Static so the next tile index survives between PrintPage calls on this form; it
            ' returns to 0 after the last tile so the next job starts at the first. An exception
            ' mid-job leaves it at the tile reached.
            Static lh As Integer = 0

            For k As Integer = lh To pages.Count - 1
                ' Blank box at the top of the row-header column, level with the column headers.
                Dim bound As New Rectangle(currentWidth, currentHeight, Me.DGVsearch.RowHeadersWidth, Me.DGVsearch.ColumnHeadersHeight)
                e.Graphics.FillRectangle(New SolidBrush(SystemColors.ControlLight), bound)
                e.Graphics.DrawRectangle(Pens.Black, bound)
                currentHeight = currentHeight + Me.DGVsearch.ColumnHeadersHeight
                For i As Integer = pages(k).startRow To pages(k).startRow + pages(k).rows - 1
                    bound = New Rectangle(currentWidth, currentHeight, Me.DGVsearch.RowHeadersWidth, Me.DGVsearch.Rows(i).Height)
                    e.Graphics.FillRectangle(New SolidBrush(SystemColors.ControlLight), bound)
                    e.Graphics.DrawRectangle(Pens.Black, bound)
                    currentHeight = currentHeight + Me.DGVsearch.Rows(i).Height
                Next
                ' bound is still the last row-header box here, so this moves right by
                ' RowHeadersWidth before the column headers are drawn.
                currentWidth = currentWidth + bound.Width
                currentHeight = pageHeader.Bottom
                For j As Integer = pages(k).startCol To pages(k).startCol + pages(k).columns - 1
                    bound = New Rectangle(currentWidth, currentHeight, Me.DGVsearch.Columns(j).Width, Me.DGVsearch.ColumnHeadersHeight)
                    e.Graphics.FillRectangle(New SolidBrush(SystemColors.ControlLight), bound)
                    e.Graphics.DrawRectangle(Pens.Black, bound)
                    e.Graphics.DrawString(Me.DGVsearch.Columns(j).HeaderCell.Value.ToString(), Me.DGVsearch.Font, Brushes.Black, bound, cellFormat)
                    currentWidth = currentWidth + Me.DGVsearch.Columns(j).Width
                Next

                currentHeight = pageHeader.Bottom + Me.DGVsearch.ColumnHeadersHeight
                For i As Integer = pages(k).startRow To pages(k).startRow + pages(k).rows - 1
                    ' Each row restarts at the left margin plus the row-header column.
                    currentWidth = 50 + Me.DGVsearch.RowHeadersWidth
                    For j As Integer = pages(k).startCol To pages(k).startCol + pages(k).columns - 1
                        bound = New Rectangle(currentWidth, currentHeight, Me.DGVsearch.Columns(j).Width, Me.DGVsearch.Rows(i).Height)
                        e.Graphics.DrawRectangle(Pens.Black, bound)
                        ' DGVsearch(j, i) indexes column first, then row.
                        e.Graphics.DrawString(Me.DGVsearch(j, i).Value.ToString(), Me.DGVsearch.Font, Brushes.Black, bound, cellFormat)
                        currentWidth = currentWidth + Me.DGVsearch.Columns(j).Width
                    Next
                    currentHeight = currentHeight + Me.DGVsearch.Rows(i).Height
                Next
                ' One tile per sheet: return after drawing unless this is the last tile.
                If k <> pages.Count - 1 Then
                    lh = k + 1
                    e.HasMorePages = True
                    Return
                Else
                    lh = 0
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected record in its editing form through LoadForm, using the key from column 0
    ''' and the current voucher type. It needs at least one row and a selected current row; any
    ''' exception, such as no current row, shows the select-a-row hint. Exit Sub inside Try still
    ''' runs Finally, which re-enables the button and resets the cursor.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            btnEdit.Enabled = False
            If Val(DGVsearch.Rows.Count.ToString) > 0 Then
                If DGVsearch.CurrentRow.Selected Then
                    If DGVsearch.CurrentRow.Cells(1).Value.ToString() Is Nothing Then
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' Val reads the key text, so a non-numeric key becomes 0.
            Dim myval As Long = Val(DGVsearch.CurrentRow.Cells(0).Value.ToString())
            ' The form-type text and True with the key open an existing record; btnNew makes the
            ' same call with False and key 0.
            LoadForm(MSearchFormtype, True, myval, False, MVchtypeID, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Visible = True
            btnEdit.Enabled = True
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            btnEdit.Enabled = True
            Me.Cursor = Cursors.Default
            MsgBox("Please select a row to edit", MsgBoxStyle.Information)
        Finally
            btnEdit.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens an empty entry form of the current type: the same LoadForm call as editing but with
    ''' False and key 0, and MParentVchtypeID * 0 always passes 0 for that argument.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Nothing is set until SetFormType has run.
            If MSearchFormtype Is Nothing Then
                Exit Sub
            End If
            LoadForm(MSearchFormtype, False, 0, False, MVchtypeID, MParentVchtypeID * 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click reuses the edit path; btnEdit_Click does not read its event arguments.
    ''' </summary>
    Private Sub DGVsearch_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVsearch.CellDoubleClick
        Me.Cursor = Cursors.WaitCursor
        btnEdit_Click(sender, e)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs)
        ExportImportMasterFilesFromExcel(True)
    End Sub

    Private Sub btnExportToExcel_Click(sender As Object, e As EventArgs)
        ExportImportMasterFilesFromExcel(False)
    End Sub

    ''' <summary>
    ''' Chooses the sheet layout for the current form type and routes to import or export. Only
    ''' "ItemMaster" is matched, with exact case, and sets a query, protected columns and key
    ''' columns; any other type leaves Query empty, which makes both routines return at once.
    ''' </summary>
    Private Sub ExportImportMasterFilesFromExcel(BlnImport As Boolean)
        Try
            Dim Query As String = ""
            Dim protectedColNames As String = ""
            Dim FKColNames As String = ""
            Dim HideCols As String = ""
            Select Case MSearchFormtype
                Case "ItemMaster"
                    Query = "SELECT  GUESTID, GuestCode  ,GuestName  ,HomeAddress  ,OfficialAddress  ,Place  ,MemberType  ,Phone1  ,phone2  ,Email  ,JobTitle  ,Department  ,Office  ,Nationality  ,Fax  ,PanNo  ,BloodGroup  ,Age  ,MemberRating  ,PassportNo  ,BankAccountNo  ,MaritalStatus  ,Sex  ,SpouseDetails  ,FamilyDetails  ,FoodType  ,Description   ,PhotoPath   ,blnForeigner   ,blnCompany   ,PassportExpiry   ,VisaNo   ,VisaExpiry   ,DOB   FROM tblGuest order by GuestCode "
                    ' protectedColNames and FKColNames are matched as case-sensitive substrings by
                    ' ExportToExcel to colour columns; HideCols names the column ImportFromExcel
                    ' uses to find existing rows.
                    protectedColNames = ",GuestCode,"
                    HideCols = "GUESTCODE"
                    FKColNames = "GUESTID"

            End Select
            If BlnImport Then
                ImportFromExcel(MSearchFormtype, Query, protectedColNames, FKColNames, HideCols)
            Else
                ExportToExcel(MSearchFormtype, Query, protectedColNames, FKColNames, FKColNames)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub
    ''' <summary>
    ''' Reads a sheet laid out by ExportToExcel and writes each row back: an UPDATE keyed on the
    ''' PkUpdateField column, then an INSERT when sqlC.RecordCount is 0 after that update. Sheet
    ''' column positions must follow the query's column order, and data must start on row 7.
    ''' </summary>
    Private Sub ImportFromExcel(ByVal tableName As String, ByVal Query As String, ByVal protectedColNames As String, ByVal PKColNames As String, ByVal PkUpdateField As String)
        Try
            If Query.Trim = "" Then Exit Sub
            Dim m_Dialog As New Microsoft.Win32.OpenFileDialog()
            Dim m_FileName As String = ""
            m_Dialog.InitialDirectory = "c:\galbedor\"
            m_Dialog.Filter = "txt files (*.xlsx)|*.xlsx|All files (*.*)|*.*"
            m_Dialog.FilterIndex = 2
            m_Dialog.RestoreDirectory = True
            ' This dialog's ShowDialog returns a nullable Boolean; on cancel m_FileName stays
            ' empty.
            If m_Dialog.ShowDialog() Then
                m_FileName = m_Dialog.FileName
            End If

            Dim oApp As Object 'Excel.Application
            Dim oBook As Object 'Excel.Workbook
            Dim oSheet As Object 'Excel.Worksheet


            oApp = CreateObject("Excel.Application")
            oBook = oApp.Workbooks.Add
            oSheet = oBook.ActiveSheet
            oApp.Visible = True

            Dim sqlC As New sqlControl
            sqlC.Open(Query)
            Dim st As DataTable = sqlC.sqlDT

            Dim inti As Long = 0
            oBook = oApp.Workbooks.Add
            oSheet = oBook.ActiveSheet

            oBook = oApp.Workbooks.Open(m_FileName)
            oSheet = oBook.Worksheets(1) 'excel sheeet name

            Dim insertQuery As String = ""
            ' Table and columns are cut out of Query itself: the table is the text between FROM
            ' and the first lowercase order, the columns the text between the six-letter SELECT
            ' and FROM. "SELECT  A, B FROM tblX order by A" gives " tblX " and "  A, B ". Both
            ' keywords must appear with exactly that case.
            Dim TableToInsert As String = Query.Substring(Query.IndexOf("FROM") + 4, Query.IndexOf("order") - (Query.IndexOf("FROM") + 4))
            Dim FiledstoInsert As String = Query.Substring(6, Query.IndexOf("FROM") - 6)
            insertQuery = "Insert into  " & TableToInsert & FiledstoInsert & " vALUES (<> )"
            Dim myrowdata As String = ""
            ' A leading comma leaves index 0 empty, so mHeaderRow(1) is the first column and lines
            ' up with sheet column 1.
            Dim mHeaderRow() As String = Split("," & FiledstoInsert, ",")
            Dim mHeaderDatatype() As String = Split("," & FiledstoInsert, ",")

            For mRowIndex As Object = 6 To oSheet.Rows.Count
            Next
            Dim ColNames As String = ""
            Dim NomainatorIncren As Integer = 1
            Dim PkUpdateFieldPos As Integer = 0
            ' Overwrites the copied names in mHeaderDatatype with .NET type names, position by
            ' position, and records the sheet column of the update key.
            For Each ind As DataColumn In st.Columns
                mHeaderDatatype(NomainatorIncren) = ind.DataType.ToString
                ColNames = ColNames & ind.ColumnName & ","
                If PkUpdateField.ToUpper = ind.ColumnName.ToUpper Then
                    PkUpdateFieldPos = NomainatorIncren
                End If
                NomainatorIncren = NomainatorIncren + 1
            Next
            ' Drops the trailing comma.
            ColNames = ColNames.Substring(0, Len(ColNames) - 1)
            Dim s As String = ""
            Dim s1 As String = ""
            Dim AddnewEntry As String = ""
            Dim UpdateEntry As String = ""
            Dim updatefield As String = ""
            ' Data rows start at 7, where ExportToExcel writes its first record; rows whose key
            ' cell is empty are passed over.
            For counter As Object = 7 To oSheet.Rows.Count
                If oSheet.Cells(counter, PkUpdateFieldPos).value IsNot Nothing Then
                    For k1 As Long = 1 To UBound(mHeaderRow)
                        ' An empty cell is written back as a single space so the ToString calls
                        ' below always have a value.
                        If oSheet.Cells(counter, k1).value Is Nothing Then oSheet.Cells(counter, k1).value = " "
                        If PkUpdateFieldPos = k1 Then
                            updatefield = oSheet.Cells(counter, k1).value.ToString.Replace("'", "''")
                        End If
                        ' Text and date values are quoted with apostrophes doubled; decimals go
                        ' through Val and are skipped for the PKColNames column; booleans become 0
                        ' only for FALSE and 1 otherwise. Columns of other types add nothing to s
                        ' or s1.
                        If UCase(mHeaderDatatype(k1)) = "SYSTEM.STRING" Or UCase(mHeaderDatatype(k1)) = "SYSTEM.DATETIME" Then
                            s = s & mHeaderRow(k1) & "='" & oSheet.Cells(counter, k1).value.ToString.Replace("'", "''") & "',"
                            s1 = s1.ToString & "'" & oSheet.Cells(counter, k1).value.ToString.Replace("'", "''") & "',"
                        ElseIf UCase(mHeaderDatatype(k1)) = "SYSTEM.DECIMAL" Then
                            If PKColNames.ToUpper.Trim <> mHeaderRow(k1).ToUpper.Trim Then
                                s = s & mHeaderRow(k1) & "=" & Val(oSheet.Cells(counter, k1).value) & ","
                                s1 = s1 & "" & Val(oSheet.Cells(counter, k1).value) & ","
                            End If

                        ElseIf UCase(mHeaderDatatype(k1)) = "SYSTEM.BOOLEAN" Then
                            s = s & mHeaderRow(k1) & "=" & Val(IIf(UCase(oSheet.Cells(counter, k1).value) = "FALSE", 0, 1)) & ","
                            s1 = s1 & "" & Val(IIf(oSheet.Cells(counter, k1).value.ToString.ToUpper = "FALSE", 0, 1)) & ","
                        End If
                    Next
                    s1 = s1.Substring(0, Len(s1) - 1)
                    s = s.Substring(0, Len(s) - 1)
                    ' The new row's first value comes from GetMaxID for the key column.
                    AddnewEntry = "Insert into " & TableToInsert & " (" & ColNames & ") values (" & GetMaxID(TableToInsert, PKColNames, "", "") & "," & s1 & ")"
                    ' The update matches on GUESTCODE using the value read from the PkUpdateField
                    ' column.
                    UpdateEntry = "update  " & TableToInsert & " set " & s & " where GUESTCODE='" & updatefield & "'"
                    sqlC.Execute(UpdateEntry)
                    If sqlC.RecordCount = 0 Then
                        sqlC.Execute(AddnewEntry)
                        MsgBox("ADDED" & AddnewEntry)
                    End If
                    ' Accumulators are cleared so the next row builds its own statements.
                    s1 = ""
                    s = ""
                End If
            Next

            MsgBox(s)


            ' Excel is shut down and each COM reference released so the process can exit.
            oSheet.Close()
            oApp.Quit()

            ReleaseObject(oApp)
            ReleaseObject(oBook)
            ReleaseObject(oSheet)
            MsgBox("Imported ", MsgBoxStyle.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the query result to a new visible workbook for editing and later import: instructions
    ''' in merged A1:E5, column names on row 6, records from row 7, with protected columns shaded
    ''' IndianRed and key columns DarkSeaGreen.
    ''' </summary>
    Private Sub ExportToExcel(ByVal tableName As String, ByVal Query As String, ByVal protectedColNames As String, ByVal FKColNames As String, ByVal HideCols As String)
        Try
            If Query = "" Then Exit Sub
            Dim sqlC As New sqlControl
            sqlC.Open(Query)
            Dim st As DataTable = sqlC.sqlDT
            ' The name is the form type plus the short time with colons removed, in a fixed
            ' folder; an existing file of that name is deleted only after the user agrees, and No
            ' cancels the export.
            Dim mPath As String = "C:\GalbeDor\" & tableName & Replace(TimeOfDay.ToShortTimeString, ":", "") & ".xlsx"
            If File.Exists(mPath) Then
                If MessageBox.Show("Do you want to replace from the existing file?", "Export to Excel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    File.Delete(mPath)

                Else
                    Exit Sub
                End If

            End If


            Dim app As Object
            Dim wb As Object
            Dim ws As Object


            app = CreateObject("Excel.Application")
            wb = app.Workbooks.Add
            ws = wb.ActiveSheet
            app.Visible = True

            wb = app.Workbooks.Add
            ws = wb.ActiveSheet


            With st
                Dim DyColumn As Integer = 0
                ' row starts at 5 and is incremented before use, and cells go to row + 1, so the
                ' first record lands on row 7 under the row-6 headers, the row where
                ' ImportFromExcel starts reading.
                Dim row As Integer = 5

                ws.Range("A1:E5").MergeCells = True
                ws.Range("A1:E5").Value = "This Excel Sheet can be used to add or update values" & vbNewLine & "Columns With Color Should not be changed" & vbNewLine & " Foreign Keys Should Be Entered as in the software" & vbNewLine & " Do not Change Column Order or Positions while Importing"


                For Each c As DataColumn In .Columns
                    DyColumn = DyColumn + 1

                    ws.Cells(6, DyColumn) = c.ColumnName
                Next

                Dim I As Integer

                For Each r As DataRow In .Rows
                    row = row + 1
                    I = 0
                    For Each c As DataColumn In .Columns
                        I = I + 1
                        ws.Cells(row + 1, I) = r(c.ColumnName)
                        ' Contains is a case-sensitive substring test on the list text, so GUESTID
                        ' in FKColNames matches the GUESTID column but would not match guestid.
                        If protectedColNames.Contains(c.ColumnName) Then ws.Cells(row + 1, I).Interior.Color = Color.IndianRed
                        If FKColNames.Contains(c.ColumnName) Then ws.Cells(row + 1, I).Interior.Color = Color.DarkSeaGreen
                    Next

                Next
                ws.Columns.AutoFit()

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Calls ReleaseComObject until it reports no references left so the wrapper no longer holds
    ''' the COM object; errors, such as a non-COM argument, are ignored.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Hides column 0, the record key, whenever the result has more than one column; a
    ''' single-column result stays visible.
    ''' </summary>
    Private Sub DGVsearch_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGVsearch.DataBindingComplete
        Try
            If DGVsearch.Columns.Count > 1 Then
                DGVsearch.Columns(0).Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected record, whose key is column 0 of the current row. Transaction families
    ''' are deleted through their own entry form loaded with that record; other types go through
    ''' DeletemasterTrans after a confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If Val(DGVsearch.Rows.Count.ToString) < 1 Then Exit Sub
            If DGVsearch.CurrentRow.Cells(1).Value.ToString() Is Nothing Then Exit Sub
            Dim mPrimarykey As Long = Val(DGVsearch.CurrentRow.Cells(0).Value.ToString())
            Dim mblnTouchScreen As Boolean
            Dim mFromParentID As Integer
            Dim mVchtype As String
            Dim mrsrouting As New sqlControl
            ' For vouchers, the voucher type row supplies the touch-screen flag that chooses the
            ' entry form below; masters keep the flag False.
            If MVchtypeID <> 0 Then
                mrsrouting.Open("Select BlnTouchScreen,ParentID,VchType from tblvchtype Where VchTypeID=" & MVchtypeID)
                If Not mrsrouting.eof Then
                    mFromParentID = Val(mrsrouting.Item("ParentID"))
                    mblnTouchScreen = IIf(Val(mrsrouting.fields("BlnTouchScreen")) = 0, False, True)
                    mVchtype = mrsrouting.Item("Vchtype")
                End If
                ' Parent ID is looked up again only when SetFormType did not set it.
                If MParentVchtypeID = 0 Then MParentVchtypeID = Val(GetTableValue("tblvchtype", "ParentID", "Where VchTypeID=" & MVchtypeID).ToString)
            End If

            Select Case MParentVchtypeID
                ' These parent IDs open the matching entry form, load the record by key and invoke
                ' that form's own delete handler, so deletion follows the same steps as on the
                ' entry screen; the form is closed afterwards.
                Case 1, 2, 3, 4, 5, 6, 14, 15, 18, 1005
                    frmMDIParent.Cursor = Cursors.AppStarting
                    ' Lets the AppStarting cursor paint before the entry form loads.
                    Application.DoEvents()
                    If mblnTouchScreen = False Then
                        Dim frm As New frmtransaction
                        ' Kept hidden while SetWindow and LoadWindow prepare it.
                        frm.Visible = False
                        frm.SetWindow(MVchtypeID)
                        frm.LoadWindow("SalesWindow", True, mPrimarykey, "", False, MVchtypeID, MParentVchtypeID, 0, False)
                        frm.Show()
                        frm.btnDelete_Click(sender, e)
                        frm.Focus()
                        frm.Close()
                    Else
                        Dim frm As New frmTouchEntry
                        frm.SetWindow(MVchtypeID, False)
                        frm.LoadWindow("SalesWindow", True, mPrimarykey, "", False, MVchtypeID, MParentVchtypeID, 0, False)
                        frm.Show()
                        frm.btnDelete_Click(sender, e)
                        frm.Focus()
                        frm.Close()
                    End If

                    frmMDIParent.Cursor = Cursors.Default
                Case Else
                    ' Every other type needs a Yes before DeletemasterTrans runs; its Boolean
                    ' result picks the text of the 5000 ms notice.
                    If MsgBox("Are you sure you want to delete this entry permanently ", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        If DeletemasterTrans(MSearchFormtype, mPrimarykey, MVchtypeID, MParentVchtypeID, -1, False) Then
                            NotifyIcon("Delete", "Deleted Successfully", 5000)
                        Else
                            NotifyIcon("Delete", "Deletion not Successfull", 5000)

                        End If
                    End If
            End Select
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shared handler for the four extra buttons, told apart by button.Name. Master item lists open
    ''' item analysis, and vouchers with parent 1 send a mail from btn1; other combinations do
    ''' nothing.
    ''' </summary>
    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click
        Dim button As Button = DirectCast(sender, Button)
        Dim mActualinvNo As String = ""
        Dim mEmail As String = ""
        Dim mMOp As String = ""
        Dim mDate As String = ""
        Dim mBillamt As String = ""
        Dim mCompany As String = ""
        Dim mParty As String = ""
        Dim mAddress As String = ""

        If MVchtypeID = 0 Then
            Select Case MSearchFormtype.ToUpper
                Case "ItemMaster".ToUpper
                    Try
                        Dim frm As New frmItemAnalysis
                        frm.MdiParent = frmMDIParent
                        DockChildForm(frm, "full")
                        frm.Show()
                        frm.Focus()
                        ' The range start becomes the first day of dtpToDate's month, built as
                        ' day-month-year text for CDate.
                        frm.dtpFromDate.Value = CDate("01" & "-" & CStr(Month(frm.dtpToDate.Value)) & "-" & CStr(Year(frm.dtpToDate.Value)))
                        frm.fillItemGrid(Convert.ToInt32(DGVsearch.CurrentRow.Cells(0).Value.ToString))
                        ' btn1 to btn4 pass modes 0, 1, 3 and 4 to Loadwindow, matching the
                        ' History, SaleVSPur, Profit and Movement captions set in SetFormType.
                        If button.Name = "btn1" Then frm.Loadwindow(Convert.ToInt32(DGVsearch.CurrentRow.Cells(0).Value.ToString), "", 0, DCSApp.AppDate, DCSApp.AppDate, 0, "", 0, "")
                        If button.Name = "btn2" Then frm.Loadwindow(Convert.ToInt32(DGVsearch.CurrentRow.Cells(0).Value.ToString), "", 0, DCSApp.AppDate, DCSApp.AppDate, 1, "", 0, "")
                        If button.Name = "btn3" Then frm.Loadwindow(Convert.ToInt32(DGVsearch.CurrentRow.Cells(0).Value.ToString), "", 0, DCSApp.AppDate, DCSApp.AppDate, 3, "", 0, "")
                        If button.Name = "btn4" Then frm.Loadwindow(Convert.ToInt32(DGVsearch.CurrentRow.Cells(0).Value.ToString), "", 0, DCSApp.AppDate, DCSApp.AppDate, 4, "", 0, "")
                        frm.cboVchtype.Focus()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End Try
            End Select
        Else
            Select Case MParentVchtypeID
                Case 1 'Sales Window
                    Try

                        If button.Name = "btn1" Then
                            ' Values are read by column name from the current row; a name missing
                            ' from the bound query raises an error that the empty Catch below
                            ' swallows, ending the handler silently.
                            mEmail = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("Email").Value
                            mMOp = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("MOP").Value
                            mDate = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("InvDate").Value
                            mActualinvNo = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("InvNo").Value
                            mBillamt = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("BillAmt").Value
                            mCompany = DCSApp.CompanyName
                            mParty = DGVsearch.Rows(DGVsearch.CurrentCell.RowIndex).Cells("Party").Value
                            ' Without an address nothing is sent and the user is told why.
                            If mEmail = "" Then
                                MessageBox.Show("Cant send mail now .Customer is not having EmailId.", "SalesMail", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' Placeholders in mAddress are replaced with the row values before it
                            ' is passed as the body argument of SendMailOneAttachment.
                            If InStr(mAddress, "<MOP>") > 0 Then mAddress = mAddress.Replace("<MOP>", mMOp)
                            If InStr(mAddress, "<InvNo>") > 0 Then mAddress = mAddress.Replace("<InvNo>", mActualinvNo)
                            If InStr(mAddress, "<InvDate>") > 0 Then mAddress = mAddress.Replace("<InvDate>", mDate)
                            If InStr(mAddress, "<BillAmount>") > 0 Then mAddress = mAddress.Replace("<BillAmount>", mBillamt)
                            If InStr(mAddress, "<Company>") > 0 Then mAddress = mAddress.Replace("<Company>", mCompany)
                            If InStr(mAddress, "<Customer>") > 0 Then mAddress = mAddress.Replace("<Customer>", mParty)
                            SendMailOneAttachment(DCSApp.FromMailTosend, DCSApp.passwordmail, mEmail, "", mAddress, "")
                        End If
                    Catch ex As Exception
                    End Try
            End Select
        End If
    End Sub

    Private Sub btnNew_MouseHover(sender As Object, e As EventArgs) Handles btnNew.MouseHover
        ToolTip1.SetToolTip(Me.btnNew, "Click here to create new " & MSearchFormtype & "")
    End Sub

    Private Sub btnEdit_MouseHover(sender As Object, e As EventArgs) Handles btnEdit.MouseHover
        ToolTip1.SetToolTip(Me.btnEdit, "Click here to edit  " & MSearchFormtype & " ")
    End Sub

    Private Sub btnDelete_MouseHover(sender As Object, e As EventArgs) Handles btnDelete.MouseHover
        ToolTip1.SetToolTip(Me.btnDelete, "Click here to delete " & MSearchFormtype & " ")
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.SetToolTip(Me.btnClose, "Click here to close this window ")
    End Sub
    ''' <summary>
    ''' Tooltip text follows the caption assigned by FillBottomButtonCaption.
    ''' </summary>
    Private Sub btn1_MouseHover(sender As Object, e As EventArgs) Handles btn1.MouseHover
        ToolTip1.SetToolTip(Me.btn1, "Click here to  " & btn1.Text & " ")
    End Sub
    Private Sub btn2_MouseHover(sender As Object, e As EventArgs) Handles btn2.MouseHover
        ToolTip1.SetToolTip(Me.btn2, "Click here to  " & btn2.Text & " ")
    End Sub
    Private Sub btn3_MouseHover(sender As Object, e As EventArgs) Handles btn3.MouseHover
        ToolTip1.SetToolTip(Me.btn3, "Click here to  " & btn3.Text & " ")
    End Sub
    Private Sub btn4_MouseHover(sender As Object, e As EventArgs) Handles btn4.MouseHover
        ToolTip1.SetToolTip(Me.btn4, "Click here to  " & btn4.Text & " ")
    End Sub

    ''' <summary>
    ''' Saves the picker range with SaveSetting for the Custom default in Load, then reruns
    ''' SetFormType with the stored state. Passing MSearchQuery back means a master type with no
    ''' case in SetFormType reloads the query it already had.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        SaveSetting("SynoTia", "SearchDate", "FromDate", dtpFrom.Value)
        SaveSetting("SynoTia", "SearchDate", "ToDate", dtpTo.Value)
        Dim mVchdateCriteria As String = " and InvDate Between '" & Format(dtpFrom.Value, "dd-MMM-yyyy") & "' and '" & Format(dtpTo.Value, "dd-MMM-yyyy") + "' "
        ' Voucher lists are rebuilt with the new range, since SetFormType builds its date clause
        ' from the pickers.
        SetFormType(Me, MSearchQuery, MSearchFormtype, MVchtypeID, MFilterToAppendInquery, Me.dtpFrom.Value, Me.dtpTo.Value)
    End Sub
End Class
