' Builds graph query strings, fills the report filter lists, sets the default date range, and
' saves or restores which grid columns are shown. GettingGraph1Style chooses one of three query
' strings from the gap between dtpFromDate and dtpToDate. loaddatatoAllControls fills each filter
' list, marks it with Tag "Loaded", and then calls setdefaultdates to set the date pickers that
' the graph queries depend on. GetSetReportSettings writes dgvFields rows to tblReportViewSetting,
' or reads them back, as one "="-separated string keyed by report name.
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sqlGraph1 is returned as one tilde-joined string: an SQL query with a &lt;Filter&gt; token
    ''' still to be replaced, then column names and a caption. If no key or date branch matches, the
    ''' caller's value is left unchanged.
    ''' </summary>
    Private Sub GettingGraph1Style(ByVal strReportKey As String, ByRef sqlGraph1 As String)

        Try

            If strReportKey = "Sales Day Book" Then

                ' DateDiff by month counts calendar month boundaries crossed, not whole months, so
                ' 31-Jan to 1-Feb gives 1 and takes the monthly query. That query groups and sorts
                ' by the three-letter month text, so Apr sorts before Jan.
                If DateDiff(DateInterval.Month, dtpFromDate.Value, dtpToDate.Value) >= 1 Then
                    sqlGraph1 = "SELECT  convert(Varchar(3), Invdate,100) As [Month], sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by convert(Varchar(3), Invdate,100) order  by convert(Varchar(3), Invdate,100)~BillAmt~Month~BillAmt~Sales Report Date Wise (Monthly)"


                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) > 0 Then

                    ' Reached only when both dates are in the same month and at least a day apart;
                    ' there is one point per InvDate.
                    sqlGraph1 = "SELECT         InvDate, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by InvDate order  by InvDate~BillAmt~InvDate~BillAmt~Sales Report Date Wise"

                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) = 0 Then

                    ' A single-day range plots by BillTime. If the To date is before the From
                    ' date, both differences are negative and no branch runs.
                    sqlGraph1 = "SELECT        BillTime, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by BillTime order  by BillTime~BillAmt~BillTime~BillAmt~Sales Report Date Wise Invoice Time"
                End If

            ElseIf strReportKey = "Sales Day Book Summary" Then

                ' This branch produces exactly the same three strings as "Sales Day Book".
                If DateDiff(DateInterval.Month, dtpFromDate.Value, dtpToDate.Value) >= 1 Then

                    sqlGraph1 = "SELECT        convert(Varchar(3), Invdate,100) As [Month], sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by convert(Varchar(3), Invdate,100) order  by convert(Varchar(3), Invdate,100)~BillAmt~Month~BillAmt~Sales Report Date Wise (Monthly)"

                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) > 0 Then

                    sqlGraph1 = "SELECT         InvDate, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by InvDate order  by InvDate~BillAmt~InvDate~BillAmt~Sales Report Date Wise"

                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) = 0 Then

                    sqlGraph1 = "SELECT        BillTime, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by BillTime order  by BillTime~BillAmt~BillTime~BillAmt~Sales Report Date Wise Invoice Time"
                End If

            ElseIf strReportKey = "Sales Day Book ItemWise" Then

                ' This branch also produces the same strings, even though the report is item-wise.
                If DateDiff(DateInterval.Month, dtpFromDate.Value, dtpToDate.Value) >= 1 Then

                    sqlGraph1 = "SELECT        convert(Varchar(3), Invdate,100) As [Month], sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by convert(Varchar(3), Invdate,100) order  by convert(Varchar(3), Invdate,100)~BillAmt~Month~BillAmt~Sales Report Date Wise (Monthly)"

                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) > 0 Then

                    sqlGraph1 = "SELECT         InvDate, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by InvDate order  by InvDate~BillAmt~InvDate~BillAmt~Sales Report Date Wise"

                ElseIf DateDiff(DateInterval.Day, dtpFromDate.Value, dtpToDate.Value) = 0 Then

                    sqlGraph1 = "SELECT        BillTime, sum( BillAmt) as BillAmt  FROM   Sales <Filter>  group by BillTime order  by BillTime~BillAmt~BillTime~BillAmt~Sales Report Date Wise Invoice Time"
                End If

            End If

        Catch ex As Exception
            ' On error a warning is shown and sqlGraph1 keeps whatever value it had on entry.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub
    ''' <summary>
    ''' The Tag "Loaded" set after each list marks that list as filled. The number passed to AddItem
    ''' is the ID stored with each item.
    ''' </summary>
    Private Sub loaddatatoAllControls()

        Try



            LstMOP.Items.Clear()
            ' Payment-mode codes run from 0 to 3, while bill-type codes below start at 1.
            LstMOP.AddItem("Cash", 0, "")
            LstMOP.AddItem("Card", 1, "")
            LstMOP.AddItem("Credit", 2, "")
            LstMOP.AddItem("Mixed", 3, "")
            LstMOP.Tag = "Loaded"

            LstBillType.Items.Clear()
            LstBillType.AddItem("Regular Sales", 1, "")
            LstBillType.AddItem("E-Commerce", 2, "")
            LstBillType.AddItem("Export", 3, "")
            LstBillType.AddItem("Deemed Export", 4, "")
            LstBillType.AddItem("special economic zone", 5, "")
            LstBillType.Tag = "Loaded"

            LstProductType.Items.Clear()
            LstProductType.AddItem("StockItem", 0, "")
            LstProductType.AddItem("Service", 1, "")
            LstProductType.Tag = "Loaded"

            ' Every GST type gets the constant 1 as its ID, so these items differ only by their
            ' text.
            loadcontrol(LstGstType, "select distinct 1, Gsttype from tblsales where gsttype<>'' order by GstType", False, False, True, False)
            LstGstType.Tag = "Loaded"

            loadcontrol(lstAgent, "Select AgentID,AgentName from tblAgent order by AgentName", False, False, True, False)
            lstAgent.Tag = "Loaded"

            loadcontrol(LstCategory, "Select CategoryID,Category from tblCategories order by Category", False, False, True, False)
            LstCategory.Tag = "Loaded"

            ' GLCOSTCENTERIDS is pasted as-is inside IN(...), so it must already be a
            ' comma-separated list of IDs. When it is empty, all cost centres are listed.
            If GLCOSTCENTERIDS <> "" Then
                loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre WHERE CCID IN (" & GLCOSTCENTERIDS & ") order by CCName", False, False, True, False)
            Else
                loadcontrol(LstCostCentre, "Select CCID,CCName from tblCostCentre order by CCName", False, False, True, False)
            End If

            LstCostCentre.Tag = "Loaded"

            loadcontrol(LstProductgroup, "select PGID,PGName from tblProductGroup order by PGNAME", False, False, False, False)
            LstProductgroup.Tag = "Loaded"

            loadcontrol(LstSalesStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 order by Name", False, False, False, False)
            LstSalesStaff.Tag = "Loaded"

            ' Only states of the application's CountryID are listed.
            loadcontrol(LstState, "select StateID,State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State", False, False, False, False)
            LstState.Tag = "Loaded"

            loadcontrol(lstTaxClass, "select TaxClassID,TaxName from tblTaxClass where ActiveStatus=1 oRDER BY TaxClassID", False, False, True, False)
            lstTaxClass.Tag = "Loaded"

            loadcontrol(LstUser, "select UserID,UserName from tblUserMaster where Status=1 oRDER BY UserName", False, False, False, False)
            LstUser.Tag = "Loaded"

            loadcontrol(LstManufacturer, "select mnfID,mnfName from tblManufacturer order by mnfName", False, False, False, False)
            LstManufacturer.Tag = "Loaded"

            loadcontrol(LstAccountGroup, "select accountgroupid,accountgroup from tblaccountgroup where activestatus=1 order by accountgroup", False, False, False, False)
            LstAccountGroup.Tag = "Loaded"

            loadcontrol(LstArea, "select areaid,area from tblarea  order by area", False, False, False, False)
            LstArea.Tag = "Loaded"

            cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend

            Dim FilterString As String
            ' The form caption picks the ledger filter: account group 10 for sales or 11 for
            ' purchase, both leaving out LIDs 100 and 101. Any other caption lists every active
            ' ledger.
            If lblcaption.Text = "Sales Reports" Then
                FilterString = "where  AccountGroupID in(10) and LID <> 101 and LID <> 100 and  activestatus=1  "
            ElseIf lblcaption.Text = "Purchase Reports" Then
                FilterString = "where  AccountGroupID in(11)  and LID <> 101 and LID <> 100  and  activestatus=1  "
            Else
                FilterString = "Where  activestatus=1 "
            End If

            ' The display text is Lname alone when the mobile number is null, empty or '0';
            ' otherwise it is "Lname-MobileNo".
            loadcontrol(cmbLedger, "SELECT LID," & _
                   "case when isnull(mobileno,'') ='' or isnull(mobileno,'') ='0' then Lname else  CONCAT(Lname, '-', MobileNo)end AS LaliasName , Lname FROM tblledger " & FilterString & "  order  by LName", False, False, False, False)
            cmbLedger.Tag = "Loaded"

            ' The autocomplete settings are set again after the combo has been filled.
            cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend

            ' This collects distinct system names from five transaction tables, with null names
            ' turned into ''. Each name gets ID 0, so items are told apart only by their text.
            loadcontrol(lstComputer, "Select  distinct 0  as SystemID,  systemname from (" & _
      "select distinct isnull(systemname,'') as systemname from tblsales            " & _
      "union all select distinct isnull(systemname,'')  as systemname from tblpurchase            " & _
      "union all select distinct isnull(systemname,'')  as systemname from tblstockjournal            " & _
      "union all select distinct isnull(systemname,'')  as systemname from tblRepacking             " & _
      "union all select distinct isnull(systemname,'')  as systemname from tblAccVoucher) sd order by systemname ", False, False, True, False)
            lstComputer.Tag = "Loaded"

            ' The first price list is always added, with ID 1. Rows 1 to 5 are added with IDs 2 to
            ' 6, but only when column 2 of that row has a positive Val.
            lstPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "")

            If Val(DCSApp.Pricelist(1, 2)) > 0 Then
                lstPriceList.AddItem(DCSApp.Pricelist(1, 0), 2, "")
            End If

            If Val(DCSApp.Pricelist(2, 2)) > 0 Then
                lstPriceList.AddItem(DCSApp.Pricelist(2, 0), 3, "")
            End If

            If Val(DCSApp.Pricelist(3, 2)) > 0 Then
                lstPriceList.AddItem(DCSApp.Pricelist(3, 0), 4, "")
            End If
            If Val(DCSApp.Pricelist(4, 2)) > 0 Then
                lstPriceList.AddItem(DCSApp.Pricelist(4, 0), 5, "")
            End If
            If Val(DCSApp.Pricelist(5, 2)) > 0 Then
                lstPriceList.AddItem(DCSApp.Pricelist(5, 0), 6, "")
            End If

            ' The first price list is selected by default. This works because the first list is
            ' always added.
            lstPriceList.SelectedIndex = 0

            loadcontrol(LstTaxMode, "select TaxModeID,TaxMode from tblTaxMode where activestatus=1 order by TaxMode", False, False, False, False)
            LstTaxMode.Tag = "Loaded"

            ' A type whose joined parent has a different name is prefixed with "  >  " to show it
            ' as a child. The inner join drops any type whose ParentID matches no row.
            loadcontrol(LstVchType, "SELECT    tblVchType.VchTypeID, " & _
            " CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType" & _
            " FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID ORDER BY tblVchType.VchTypeID", False, False, False, False)


            ' The execution range is fixed to 2010 through 2020. setdefaultdates runs between
            ' these two assignments and changes only the From/To pickers.
            dtpExecutionFrom.Value = CDate("01-Jan-2010")
            setdefaultdates()

            dtpExecutionTo.Value = CDate("01-Jan-2020")

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' The saved setting is applied first, then any checked period radio button overrides it.
    ''' Errors are swallowed, so a failure can leave the dates only partly set.
    ''' </summary>
    Private Sub setdefaultdates()
        Try
            Dim strsetting As String = AppSettingsManage("DefaultDatePeriodForReports", False, "")
            ' Upper-casing both sides makes the match case-insensitive; an unknown or empty
            ' setting changes nothing.
            Select Case strsetting.ToUpper

                Case "Current Date".ToUpper
                    dtpFromDate.Value = DCSApp.AppDate
                    dtpToDate.Value = DCSApp.AppDate

                Case "Current Month".ToUpper
                    ' The month and year come from the picker's current value, not from AppDate.
                    dtpFromDate.Value = CDate("01-" & MonthName(Month(dtpFromDate.Value), True) & "-" & Year(dtpFromDate.Value))
                    dtpToDate.Value = DCSApp.AppDate

                Case "Current Financial Year".ToUpper
                    dtpFromDate.Value = DCSApp.FyStartDate
                    dtpToDate.Value = DCSApp.AppDate
            End Select

            If rdbToday.Checked Then
                ' Formatting to "dd-MMM-yyyy" and parsing back removes the time part.
                dtpFromDate.Value = CDate(Date.Now.ToString("dd-MMM-yyyy"))
                dtpToDate.Value = CDate(Date.Now.ToString("dd-MMM-yyyy"))
            ElseIf RdbMonth.Checked Then
                dtpFromDate.Value = CDate(Date.Now.ToString("01-MMM-yyyy"))
                ' The format uses DaysInMonth as the day, so in February 2024 it becomes
                ' "29-MMM-yyyy", giving 29-Feb-2024.
                dtpToDate.Value = CDate(Date.Now.ToString(Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "-MMM-yyyy"))
            ElseIf rdbLastMonth.Checked Then
                ' Both ends use the month before today, from its 1st to its last day.
                dtpFromDate.Value = CDate(Date.Now.Date.AddMonths(-1).Date.ToString("01-MMM-yyyy"))
                dtpToDate.Value = CDate(Date.Now.Date.AddMonths(-1).Date.ToString(Date.DaysInMonth(Date.Now.AddMonths(-1).Year, Date.Now.AddMonths(-1).Month) & "-MMM-yyyy"))
            ElseIf rdbYear.Checked Then
                dtpFromDate.Value = DCSApp.FyStartDate
                dtpToDate.Value = DCSApp.FyEndDate
            ElseIf rdbWeek.Checked Then
                ' The week is the last seven days up to today; the From date is built without a
                ' format string.
                dtpFromDate.Value = CDate(Date.Now.Date.Date.AddDays(-7).ToString())
                dtpToDate.Value = CDate(Date.Now.ToString("dd-MMM-yyyy"))
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' When saving, each visible row with a field name adds "Field//Width=", so
    ''' "InvNo//80=BillAmt//100=". When loading, that string is read back into the View and
    ''' FieldWidth columns. The function sets no return value, and errors are swallowed.
    ''' </summary>
    Private Function GetSetReportSettings(ByVal blnSaveSettings As Boolean, ByVal ReportUniqueName As String) As String

        Try
            Dim Cn As New sqlControl
            If blnSaveSettings Then
                Dim sqlstring As String
                For cnt As Integer = 0 To dgvFields.Rows.Count - 1
                    If dgvFields("FieldName", cnt).Value IsNot Nothing Then
                        If dgvFields("View", cnt).Value = True Then
                            sqlstring = sqlstring & dgvFields("FieldName", cnt).Value & "//" & dgvFields("FieldWidth", cnt).Value & "="
                        End If
                    End If
                Next
                ' Quotes are removed so the string can be placed inside the SQL literal.
                sqlstring = sqlstring.Replace("'", "")

                ' The row is updated first; when RecordCount is 0 afterwards, a new row is
                ' inserted instead.
                Cn.Execute(" Update tblReportViewSetting    SET SettingsString = '" & sqlstring & "' WHERE  [ReportUniqueName] ='" & Replace(ReportUniqueName, "'", "''") & "'")
                If Cn.RecordCount = 0 Then
                    Cn.Execute(" INSERT INTO [dbo].[tblReportViewSetting]            ([ReportUniqueName], [SettingsString])                VALUES( '" & Replace(ReportUniqueName, "'", "''") & "','" & sqlstring & "')")
                End If

            Else

                Dim SettingsString As String = ""
                Cn.Open("Select * from tblReportViewSetting WHERE  ReportUniqueName='" & Replace(ReportUniqueName, "'", "''") & "'")
                If Not Cn.eof Then
                    SettingsString = Cn("SettingsString")
                End If

                ' The trailing "=" adds an empty last element, so UBound > 2 needs at least three
                ' saved fields. With fewer, the grid is left as it is.
                Dim arrSetting = SettingsString.Split("="c)
                If UBound(arrSetting) > 2 Then
                    For cnt As Integer = 0 To dgvFields.Rows.Count - 1
                        If dgvFields("FieldName", cnt).Value IsNot Nothing Then

                            ' Every row is hidden first; only names found in the saved string are
                            ' shown again.
                            dgvFields("View", cnt).Value = False
                            For c1 As Integer = 0 To UBound(arrSetting)
                                ' The split is on a single "/", so "BillAmt//100" gives "BillAmt",
                                ' "", "100", and the width is at index 2.
                                Dim arrString = arrSetting(c1).Split("/"c)
                                If dgvFields("FieldName", cnt).Value = arrString(0) Then
                                    dgvFields("View", cnt).Value = True
                                    ' A width of 0, or one that is not numeric, falls back to 111.
                                    dgvFields("FieldWidth", cnt).Value = IIf(Val(arrString(2)) = 0, 111, Val(arrString(2)))
                                    Exit For
                                End If

                            Next

                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

End Class
