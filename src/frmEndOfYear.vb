' Closes the current financial year into a new company database through two handlers that share
' the form's fields. The Load handler reads the current year from tblCompanyMaster and fills the
' default new dates, company code and profit ledger list; btnStart_Click then validates, checks
' that the code is free in dcsStartup, totals the closing balances from the current database,
' copies it, empties and resets the copy, writes the new dates, posts the openings and stock, and
' finally registers the company. The order matters: balances are read from the old database before
' the copy exists, and stock is read across databases from the old history after the copy's own
' history has been emptied.
Imports System.Data.SqlClient

''' <summary>
''' End of year: opens the next financial year as a company of its own. The current company's
''' database is copied (Transferdatabase, as company creation does) to the new company code and
''' registered in dcsStartup; in the copy the transactions are cleared and the year is set to the
''' new dates. The closing balances at the end of the current year come in as opening vouchers
''' (voucher type 1005, dated the day before the new year, as the ledger master posts an opening
''' balance): balance-sheet ledgers with their own balance, and the net of the income, expense,
''' sales and purchase ledgers (the profit or loss) on the ledger chosen for it. The closing stock of
''' every item batch and cost centre comes in as an opening stock movement (1005) of the stock
''' history, and the batch and item quantities are set to it.
''' </summary>
Public Class frmEndOfYear
    ''' <summary>
    ''' The current year's dates and database name, set in the Load handler and read by
    ''' btnStart_Click, so Load must run before a start.
    ''' </summary>
    Private mFyStart As Date
    Private mFyEnd As Date
    Private mOldDb As String = ""

    ' The transaction tables emptied in the new year's copy (those the command window's clear
    ' transactions empties); masters and settings stay.
    Private Shared ReadOnly TransactionTables As String() = {"tblAndroidSales", "tblAndroidSalesItem", "tblorderandtest", "tblAccVoucherItem", "tblAccVoucher", "tblitemStockbaserate",
        "tblItemHistory", "tblSalesItem", "tblSales", "tblPurchaseItem", "tblPurchase", "tblorderItem", "tblorder", "tblStockJournalItem", "tblStockJournal", "tblCashDeskdetails",
        "tblBatchShift", "tblvoucher", "tblstockavgPerDay", "tblStockHistory", "tblBoardRateMaster", "tblBoardRateDetail", "tblCurrencyDetail", "tblccardledger", "tblrepackingItem",
        "tblrepacking", "tblSalesItemPrv", "tblSalesPrv", "tblPurchaseItemPrv", "tblPurchasePrv"}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps the server and credentials of the configured connection and swaps only the database,
    ''' used for dcsStartup and for the new company.
    ''' </summary>
    Private Function ServerConnection(ByVal Database As String) As String
        Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
        csb.InitialCatalog = Database
        Return csb.ConnectionString
    End Function

    ''' <summary>
    ''' Wraps a name in square brackets for use in SQL, doubling any closing bracket inside, so Co]1
    ''' becomes [Co]]1].
    ''' </summary>
    Private Shared Function Bracket(ByVal Name As String) As String
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function

    Private Sub frmEndOfYear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)

            ' The current database is the catalog of the configured connection.
            mOldDb = New SqlConnectionStringBuilder(My.Settings.ConnectionString).InitialCatalog
            mFyStart = DCSApp.FyStartDate
            mFyEnd = DCSApp.FyEndDate
            Dim rs As New sqlControl
            rs.Open("Select FystartDate, FyEndDate From tblCompanyMaster")
            If Not rs.eof Then
                ' Dates from tblCompanyMaster override the application's own when present.
                If Not IsDBNull(rs("FystartDate")) Then mFyStart = CDate(rs("FystartDate"))
                If Not IsDBNull(rs("FyEndDate")) Then mFyEnd = CDate(rs("FyEndDate"))
            End If
            ' A year before 1900, as from an unset date, falls back to today as the end and to the
            ' day after the same date one year earlier as the start.
            If mFyEnd.Year < 1900 Then mFyEnd = Date.Today
            If mFyStart.Year < 1900 Then mFyStart = mFyEnd.AddYears(-1).AddDays(1)
            lblCurrentYear.Text = Format(mFyStart, "dd/MMM/yyyy") & " - " & Format(mFyEnd, "dd/MMM/yyyy")
            ' Setting the start raises dtpNewStart_ValueChanged, which sets the end to start plus
            ' a year less a day; the next line then sets the end again to one year after the old
            ' end, and that value is the one shown.
            dtpNewStart.Value = mFyEnd.AddDays(1)
            dtpNewEnd.Value = mFyEnd.AddYears(1)
            ' The default code is the current database name followed by the year in which the new
            ' year starts.
            txtNewCompany.Text = mOldDb & dtpNewStart.Value.Year

            ' Capital ledgers first; any ledger may take the profit.
            cmbProfitLedger.Items.Clear()
            rs.Open("Select L.LID, L.LName, isnull(A.Nature,'') as Nature From tblLedger L Left Join tblAccountGroup A on A.AccountGroupID = L.AccountGroupID Where L.activestatus = 1 Order by case when A.Nature = 'Capital' then 0 else 1 end, L.LName")
            Do While Not rs.eof
                ' Each entry carries the LID as its data, which btnStart_Click reads back through
                ' ItemData for the profit ledger.
                cmbProfitLedger.AddItem(rs("LName").ToString(), rs("LID"), rs("Nature").ToString())
                rs.MoveNext()
            Loop
            If cmbProfitLedger.Items.Count > 0 Then cmbProfitLedger.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub dtpNewStart_ValueChanged(sender As Object, e As EventArgs) Handles dtpNewStart.ValueChanged
        ' A start on the first of a month gives an end on the last day of the previous month one
        ' year later.
        dtpNewEnd.Value = dtpNewStart.Value.AddYears(1).AddDays(-1)
    End Sub

    Private Sub Status(ByVal Text As String, ByVal Percent As Integer)
        lblStatus.Text = Text
        ' Clamps the value to 0 through 100 for the progress bar, so -5 shows as 0; DoEvents lets
        ' the label and bar repaint while the long work runs on the UI thread.
        prgStatus.Value = Math.Max(0, Math.Min(100, Percent))
        Application.DoEvents()
    End Sub

    ''' <summary>True for the natures of the profit and loss account.</summary>
    Private Shared Function IsProfitAndLoss(ByVal Nature As String) As Boolean
        Dim n As String = Nature.ToUpper
        ' Case-insensitive; a nature containing INCOME or EXPENSE, such as Direct Expense,
        ' matches, while SALES and PURCHASE must match whole. An empty nature, from a ledger with
        ' no group, counts as a balance-sheet ledger.
        Return n.Contains("INCOME") OrElse n.Contains("EXPENSE") OrElse n = "SALES" OrElse n = "PURCHASE"
    End Function

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Dim newDb As String = Trim(txtNewCompany.Text)
        Try
            ' Each check shows its message and leaves before anything is changed.
            If newDb = "" Then MsgBox("Enter the company code of the new year", MsgBoxStyle.Exclamation) : txtNewCompany.Focus() : Exit Sub
            If dtpNewEnd.Value <= dtpNewStart.Value Then MsgBox("The new year must end after it starts", MsgBoxStyle.Exclamation) : Exit Sub
            If chkLedgers.Checked AndAlso cmbProfitLedger.SelectedIndex < 0 Then MsgBox("Select the ledger the profit or loss is carried to", MsgBoxStyle.Exclamation) : Exit Sub

            Dim startup As New sqlControl(ServerConnection("dcsStartup"), True)
            startup.AddParam("@CompanyCode", newDb)
            startup.Open("Select CompanyID From tblCompany Where CompanyCode=@CompanyCode")
            ' A failed lookup leaves here without a message of its own.
            If startup.Exception <> "" Then Exit Sub
            If Not startup.eof Then MsgBox("The company code " & newDb & " already exists", MsgBoxStyle.Exclamation) : txtNewCompany.Focus() : Exit Sub

            Dim rs As New sqlControl
            rs.AddParam("@FyEnd", mFyEnd.Date.AddDays(1))
            ' Entries from the day after the old year end onward are counted only for this
            ' warning; they are not carried, since the copy's transaction tables are emptied.
            rs.Open("Select count(*) as Cnt From tblVoucher Where VchDate >= @FyEnd")
            Dim later As Long = If(rs.eof, 0, CLng(Val(rs("Cnt").ToString())))
            If MsgBox("The year " & lblCurrentYear.Text & " of " & mOldDb & " will be closed into the new company " & newDb & "." &
                      If(later > 0, vbCrLf & later & " account entries dated after " & Format(mFyEnd, "dd/MMM/yyyy") & " stay in " & mOldDb & " only.", "") &
                      vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Settings.MainProductName) <> MsgBoxResult.Yes Then Exit Sub

            ' From here the Finally block re-enables the button and restores the cursor on every
            ' way out, including the Exit Sub when the new database cannot be opened.
            btnStart.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' Closing balances of the current year, read before the copy is cleared.
            Dim balances As New Dictionary(Of Long, Double)
            Dim profit As Double = 0
            If chkLedgers.Checked Then
                Status("Reading closing balances ...", 5)
                rs.AddParam("@FyEnd", mFyEnd.Date.AddDays(1))
                ' Balance is debit minus credit per ledger, so a positive value is a debit
                ' balance; optional vouchers and anything dated after the old year end are left
                ' out.
                rs.Open("Select V.DrLID as LID, isnull(A.Nature,'') as Nature, sum(isnull(V.AmountD,0) - isnull(V.AmountC,0)) as Balance" &
                        " From tblVoucher V Inner Join tblLedger L on L.LID = V.DrLID Left Join tblAccountGroup A on A.AccountGroupID = L.AccountGroupID" &
                        " Where V.VchDate < @FyEnd and isnull(V.Optional,0) = 0 Group by V.DrLID, A.Nature")
                Do While Not rs.eof
                    Dim lid As Long = CLng(Val(rs("LID").ToString()))
                    ' Rounded to four places so tiny floating-point remainders do not produce an
                    ' opening entry.
                    Dim bal As Double = Math.Round(Val(rs("Balance").ToString()), 4)
                    If IsProfitAndLoss(rs("Nature").ToString()) Then
                        profit += bal
                    ElseIf bal <> 0 Then
                        ' Grouping is by ledger and nature, so a ledger may come in more than one
                        ' row; those rows are summed here.
                        balances(lid) = If(balances.ContainsKey(lid), balances(lid), 0) + bal
                    End If
                    rs.MoveNext()
                Loop
                Dim profitLID As Long = cmbProfitLedger.ItemData(cmbProfitLedger.SelectedIndex)
                ' For example income ledgers totalling -5000 and expense ledgers 3000 give -2000,
                ' a credit of 2000 added to the chosen ledger on top of any balance it already
                ' has.
                If Math.Round(profit, 4) <> 0 Then balances(profitLID) = If(balances.ContainsKey(profitLID), balances(profitLID), 0) + profit
            End If

            Status("Copying " & mOldDb & " to " & newDb & " ...", 15)
            ' Copies the current database to the new code; the connection check that follows is
            ' the only test here that it worked.
            Transferdatabase(startup, mOldDb, newDb, "")
            Dim cn As New sqlControl(ServerConnection(newDb), False)
            If cn.connection Is Nothing OrElse cn.connection.State <> ConnectionState.Open Then
                MsgBox("The new company database " & newDb & " could not be created", MsgBoxStyle.Critical, My.Settings.MainProductName)
                Exit Sub
            End If

            Status("Clearing the transactions of the new year ...", 35)
            ' Automatic error display is off during the bulk deletes and resets and back on before
            ' the year dates are written.
            cn.ShowExceptionAutomatically = False
            For Each t As String In TransactionTables
                cn.Execute("Delete From " & t)
            Next
            ' Quantities and ledger balances are zeroed so only the openings posted below count.
            cn.Execute("update tblItemStock set qty=0, Pieceqty=0, Packqty=0, Cartonqty=0")
            cn.Execute("update tblledger set OpBalance=0, Currentbalance=0")
            cn.Execute("update tblItemMaster set Qty=0")
            cn.ShowExceptionAutomatically = True
            cn.AddParam("@FyStart", dtpNewStart.Value.Date)
            cn.AddParam("@FyEnd", dtpNewEnd.Value.Date)
            cn.Execute("Update tblCompanyMaster set FystartDate=@FyStart, FyEndDate=@FyEnd")

            ' Openings are dated the day before the new year starts, so they come before any of
            ' its entries.
            Dim openingDate As Date = dtpNewStart.Value.Date.AddDays(-1)
            If chkLedgers.Checked Then
                Dim i As Integer = 0
                For Each kv As KeyValuePair(Of Long, Double) In balances
                    i += 1
                    ' Progress runs from 40 to 70, for example 5 of 10 ledgers gives 55; Math.Max
                    ' avoids a division by zero.
                    Status("Opening balances " & i & " of " & balances.Count, 40 + CInt(30 * i / Math.Max(1, balances.Count)))
                    ' A ledger whose summed balance rounds to zero, such as a profit ledger offset
                    ' by its own balance, gets no voucher.
                    If Math.Round(kv.Value, 4) = 0 Then Continue For
                    ' A debit balance is posted with the ledger as debit account, a credit balance
                    ' with it as credit account, as the ledger master posts an opening balance.
                    If kv.Value > 0 Then
                        VoucherInsert(1, 1005, openingDate, Now, kv.Key, 0, kv.Key, CStr(kv.Key), "OPENING", kv.Value, 0, 1, 1, 0, 0, False, "", ServerConnection(newDb))
                    Else
                        ' A credit balance is negated, so -2000 is posted as a credit of 2000.
                        VoucherInsert(1, 1005, openingDate, Now, 0, kv.Key, kv.Key, CStr(kv.Key), "OPENING", 0, -kv.Value, 1, 1, 0, 0, False, "", ServerConnection(newDb))
                    End If
                    cn.ShowExceptionAutomatically = False
                    ' The ledger balance procedure runs in the new database for each posted
                    ' ledger, its id joined into the statement as a number.
                    cn.Execute("eXEC Sp_UpdateLedgerBalance " & kv.Key)
                    cn.ShowExceptionAutomatically = True
                Next
            End If

            If chkStock.Checked Then
                Status("Carrying the closing stock ...", 75)
                cn.AddParam("@OpeningDate", openingDate)
                cn.AddParam("@FyEnd", mFyEnd.Date.AddDays(1))
                ' Each item, batch and cost centre of the old history before the new year,
                ' cancelled rows left out, becomes one opening row: a net of 50 in and 30 out
                ' enters 20 as qtyin, 10 in and 15 out enters 5 as qtyout, and nets of zero are
                ' dropped. Descriptive columns take the group's maximum.
                cn.Execute("Insert Into tblItemHistory (vchtype, vchdate, refid, itemid, qtyin, qtyout, batchcode, batchunique, basebatchunique, expiry, vchtypeid, ccid, prate, srate, mrp, crate, blncancel)" &
                           " Select 'Opening Stock', @OpeningDate, 0, H.ItemId," &
                           " case when sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) > 0 then sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) else 0 end," &
                           " case when sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) < 0 then -sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) else 0 end," &
                           " max(H.batchcode), H.batchunique, max(H.basebatchunique), max(H.expiry), 1005, H.CCID, max(H.prate), max(H.srate), max(H.mrp), max(H.crate), 0" &
                           " From " & Bracket(mOldDb) & ".dbo.tblItemHistory H Where H.VchDate < @FyEnd and isnull(H.blncancel,0) = 0" &
                           " Group by H.ItemId, H.batchunique, H.CCID Having sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) <> 0")
                ' The copy's history now holds only these openings, so each batch quantity becomes
                ' its opening net, and a stock row without history becomes 0.
                cn.Execute("Update tblItemStock set qty = isnull((Select sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) From tblItemHistory H Where H.ItemId = tblItemStock.ItemID and H.batchunique = tblItemStock.BatchUnique),0)")
                ' The item quantity sums across all its batches and cost centres.
                cn.Execute("Update tblItemMaster set Qty = isnull((Select sum(isnull(H.qtyin,0) - isnull(H.qtyout,0)) From tblItemHistory H Where H.ItemId = tblItemMaster.ItemID),0)")
            End If

            Status("Registering " & newDb & " ...", 92)
            startup.Open("Select isnull(max(CompanyID),0) + 1 as NewCompID From tblCompany")
            ' A new id is one above the highest but never below 300: a highest of 120 gives 300, a
            ' highest of 305 gives 306.
            Dim companyID As Long = If(startup.eof, 300, CLng(Val(startup("NewCompID").ToString())))
            If companyID < 300 Then companyID = 300
            startup.AddParam("@CompanyID", companyID)
            startup.AddParam("@CompanyCode", newDb)
            ' If with two arguments takes DEFAULT when DCSApp.ClientID is Nothing.
            startup.AddParam("@ClientID", If(DCSApp.ClientID, "DEFAULT"))
            ' The code is also stored as the company name.
            startup.Execute("INSERT INTO tblCompany (CompanyID, CompanyCode, CompanyName, Lock, Application, ApplicationID, ACTIVE, ClientID) VALUES (@CompanyID, @CompanyCode, @CompanyCode, '0', 'IBizNexera', 101, 1, @ClientID)")

            writeuserlog(UserActivity.new_Entry, newDb, mOldDb, "End of year: " & mOldDb & " closed on " & Format(mFyEnd, "dd/MMM/yyyy") & " into " & newDb, 0, 0, newDb, 0, "ENDOFYEAR")
            Status("The new year " & Format(dtpNewStart.Value, "dd/MMM/yyyy") & " - " & Format(dtpNewEnd.Value, "dd/MMM/yyyy") & " is ready in company " & newDb & ".", 100)
            Me.Cursor = Cursors.Default
            If MsgBox("The new year is ready in company " & newDb & "." & vbCrLf & "Do you want to logout and login to the new company?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Settings.MainProductName) = MsgBoxResult.Yes Then
                ' Logging out is offered so the user can sign in to the new company; declining
                ' keeps the current one open.
                LoadForm("LOGOUT", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        Finally
            Me.Cursor = Cursors.Default
            btnStart.Enabled = True
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
