' Sets up a report screen and supports it with database and export helpers. On load, it picks
' either the standard date pickers or the BsDatePicker controls depending on DCSApp.blnVSDate. It
' then loads the stock report list, applies window colours and language, fills party autocomplete
' from ledger aliases, and applies the default date period from the app settings. The remaining
' members drop and recreate the shared database view vWtempViewWithFilter over one transaction
' table and its filter, export a query to a timestamped CSV and open it in Excel, and pass report
' field lists to a stored procedure.
Imports System.Data.SqlClient
Imports DCSCustomControls
Imports BarcodeFree
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports MessagingToolkit.Barcode
Imports System.Drawing.Printing
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports BSDateLibrary

Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so their events can be handled in the form; they are made visible only
    ''' when blnVSDate is 1.
    ''' </summary>
    Private WithEvents BsDatePicker2 As BSDateLibrary.BsDatePicker
    Private WithEvents bsDatePicker1 As BSDateLibrary.BsDatePicker

#Region "Form Events"
    Private Sub frmMyreports_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            blnSupressMessage = True
            ' In BS-date mode, the four standard pickers get values converted through
            ' BsDate.ToString and are hidden, while the BS labels and pickers are shown instead.
            If DCSApp.blnVSDate = 1 Then
                Dim d1 As New BsDate(dtpFromDate.Value)
                Dim d2 As New BsDate(dtpToDate.Value)
                dtpFromDate.Value = d1.ToString
                dtpToDate.Value = d2.ToString
                dtpExecutionFrom.Value = d1.ToString
                dtpExecutionTo.Value = d2.ToString
                dtpFromDate.Visible = False
                dtpExecutionFrom.Visible = False
                dtpExecutionTo.Visible = False
                dtpToDate.Visible = False
                LabelDCS5.Visible = True
                LabelDCS4.Visible = True
                bsDatePicker1.Visible = True
                BsDatePicker2.Visible = True

            Else
                LabelDCS5.Visible = False
                LabelDCS4.Visible = False
                bsDatePicker1.Visible = False
                BsDatePicker2.Visible = False
                LabelDCS5.Visible = False
                LabelDCS4.Visible = False
                bsDatePicker1.Visible = False
                BsDatePicker2.Visible = False
            End If
            ' Called while blnSupressMessage is True; the flag is cleared straight after, before
            ' the report type index is set.
            LoadReports("Stock", 0)
            blnSupressMessage = False

            ' Setting SelectedIndex raises SelectedIndexChanged if the index changes, so any
            ' handler for it runs with blnSupressMessage already False.
            cboReportType.SelectedIndex = 0
            Dim mywindowstyle As mdlMain.WindowStyles
            mywindowstyle = New mdlMain.WindowStyles
            mywindowstyle.changewindowColor(Me, tlpmain)


            ' Has its own Try so a language failure shows its message and the rest of the load
            ' still runs.
            Try
                Dim myform As mylanguage
                myform = New mylanguage
                myform.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


            Dim objsqlmessage As sqlControl
            objsqlmessage = New sqlControl

            ' Each row's LaliasName becomes one autocomplete entry for txtParty; with no rows the
            ' list is simply empty.
            Dim LedgerNotificationDatatTable As DataTable = objsqlmessage.readbind("sp_readledger")

            Dim startpos As Integer
            Dim autocom As AutoCompleteStringCollection = New AutoCompleteStringCollection()

            For startpos = 0 To LedgerNotificationDatatTable.Rows.Count - 1
                autocom.Add(LedgerNotificationDatatTable.Rows(startpos)("LaliasName").ToString)
            Next
            txtParty.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtParty.AutoCompleteCustomSource = autocom
            ' Suggest mode shows matching names in a drop-down without filling in the rest of the
            ' text.
            txtParty.AutoCompleteMode = AutoCompleteMode.Suggest

            textboxlostfocus(txtParty)

            SetPermission()


            ' Compared in upper case, so the setting's letter case does not matter; an unmatched
            ' value leaves the radio buttons and dates unchanged.
            Dim myVal As String = AppSettingsManage("DefaultDatePeriodForReports", False, "")

            Select Case myVal.ToUpper
                Case "Current Date".ToUpper
                    rdbToday.Checked = True
                    dtpFromDate.Value = DCSApp.AppDate
                    dtpToDate.Value = DCSApp.AppDate

                Case "Current Month".ToUpper
                    RdbMonth.Checked = True
                    ' The month start comes from the picker's current value, not AppDate: a from
                    ' date in March becomes "01-Mar-" plus its year, which CDate parses to the
                    ' first of March.
                    dtpFromDate.Value = CDate("01-" & MonthName(Month(dtpFromDate.Value), True) & "-" & Year(dtpFromDate.Value))
                    dtpToDate.Value = DCSApp.AppDate

                Case "Current Financial Year".ToUpper
                    rdbYear.Checked = True
                    dtpFromDate.Value = DCSApp.FyStartDate
                    dtpToDate.Value = DCSApp.AppDate

            End Select
            ' Runs last, after any default period above has been applied.
            setdefaultdates()

        Catch ex As Exception
            ' Any other exception ends the load at that point, so later steps such as the default
            ' period are skipped.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region

    Private Sub SetPermission()
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#Region "convertToVsDate"
    ''' <summary>
    ''' Works only when blnVSDate is 1; each date is converted to a BsDate in its own Try, so a
    ''' failure on the from date does not stop the to date.
    ''' </summary>
    Private Function convertToVsDate(VsFromDate As Date, VsToDate As Date)

        If DCSApp.blnVSDate = 1 Then


            Try

                Dim todaydate1 As String
                Dim MyBasedate1 As DateTime

                Dim dateOnly As Date = VsFromDate
                Dim d As BsDate = New BsDate(dateOnly)

                todaydate1 = d.ToString()
                Dim StrDateyear1 = d.Year.ToString()
                Dim StrDatemonth1 = d.Month.ToString()
                Dim strDateday1 = d.Day.ToString()
                Dim strMonthName1 = d.MonthName()
                Dim dateEng1 As Date = d.EngDate
                Dim dateSlashSeparated1 = d.ToString("-")
                Dim dateHyphenSeparated1 = d.ToString("/", True)
                Dim dateStrNp1 = d.ToStringLong()
                Dim dateStrNpSimple1 = d.ToStringLong(True)
                Dim dateNpValue1 = d.ToNepaliText()
                MyBasedate1 = Convert.ToDateTime(todaydate1)
            Catch ex As Exception

            End Try

            Try
                Dim todaydate As String
                Dim MyBasedate As DateTime


                Dim dateOnly As Date = VsToDate
                Dim d As BsDate = New BsDate(dateOnly)
                todaydate = d.ToString()
                Dim StrDateyear = d.Year.ToString()
                Dim StrDatemonth = d.Month.ToString()
                Dim strDateday = d.Day.ToString()
                Dim strMonthName = d.MonthName()
                Dim dateEng As Date = d.EngDate
                Dim dateSlashSeparated = d.ToString("-")
                Dim dateHyphenSeparated = d.ToString("/", True)
                Dim dateStrNp = d.ToStringLong()
                Dim dateStrNpSimple = d.ToStringLong(True)
                Dim dateNpValue = d.ToNepaliText()
                MyBasedate = Convert.ToDateTime(todaydate)
            Catch ex As Exception

            End Try
        End If
    End Function
#End Region

    ''' <summary>
    ''' Drops and recreates one fixed view name, so the view always reflects only the latest table
    ''' and filter; errors from both the drop and the create are swallowed.
    ''' </summary>
    Private Function createTempViewWithFilters(tableName As String, ReportFilter As String)

        Try
            Dim objsqlx As sqlControl
            objsqlx = New sqlControl
            Try
                ' The drop fails when the view does not exist yet; that error is ignored so
                ' creation can go ahead.
                objsqlx.Execute(" drop VIEW [dbo].[vWtempViewWithFilter] ")

            Catch ex As Exception

            End Try
            ' VchTypeID exists in both tblSales and tblVchType after the join, so these filter
            ' columns are qualified with the tblSales alias to avoid an ambiguous reference.
            ReportFilter = ReportFilter.Replace("and VchTypeID", "and tblSales.VchtypeID")
            ReportFilter = ReportFilter.Replace("and UserID", "and tblSales.UserID")
            ReportFilter = ReportFilter.Replace("and SystemName", "and tblSales.SystemName")

            ' An empty cost-centre list would produce "in()", which is not valid SQL, so that
            ' clause is removed entirely.
            If InStr(ReportFilter, "and CCID in()") > 0 Then
                ReportFilter = Replace(ReportFilter, "and CCID in()", "")
            End If

            ' Purchase rows supply InvID as AutoNum and an empty Prefix, giving the view the same
            ' column names as the general branch.
            If tableName.ToUpper = "Purchase".ToUpper Then
                ' ReportFilter is appended after the fixed cancelled and hold conditions, so it
                ' must begin with "and" or be empty.
                objsqlx.Execute(" CREATE VIEW [dbo].[vWtempViewWithFilter] As " _
  & "Select    tblSales.VchtypeID,   InvId, tblSales.InvNo, tblSales.INvID As AutoNum, '' as Prefix, InvDate, vsinvdate, MOP, LedgerId, Party, Discount, TaxAmt, GrossAmt, BillAmt, " _
  & "Cancelled, OtherExpense, Taxable, NonTaxable, ItemDiscountTotal, RoundOff, SortNumber, DiscPer, CashDiscount, " _
  & "             NetAmount, CashPaid, CardPaid, CGSTTotal, GSTType, SGSTTotal, IGSTTotal, PartyGSTIN, BillType, FloodCessTot,blnHold, QtyTotal, AgentCommAmount, TaxType, MobileNo    ,  ExtraCharges       , dbo.tblVchType.ParentID, tblSales.CessAmountTot, tblSales.QtyCompCessAmount  " _
  & "FROM       tbl" & tableName & " as tblSales INNER JOIN dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID  where cancelled=0 and isnull(blnhold,0)=0 " & ReportFilter)

            ElseIf tableName.ToUpper = "Repacking".ToUpper Then
                ' Repacking has no party, ledger or discount columns and splits taxable amounts
                ' into raw and scrap parts.
                objsqlx.Execute(" CREATE VIEW [dbo].[vWtempViewWithFilter] AS " _
                 & "SELECT    tblSales.VchtypeID,   InvId, tblSales.InvNo, tblSales.AutoNum, tblSales.Prefix, InvDate, vsinvdate, MOP, " _
                 & " TaxAmt, GrossAmt, BillAmt, " _
                 & "Cancelled,  Taxableraw, NonTaxableraw, Taxablescrap, NonTaxablescrap, " _
                 & " RoundOff, SortNumber, " _
                 & "  NetAmount, FloodCessTot,blnHold, QtyTotal,      dbo.tblVchType.ParentID, tblSales.CessAmountTot, tblSales.QtyCompCessAmount  " _
                 & "FROM       tbl" & tableName & " as tblSales INNER JOIN dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID  where cancelled=0 and isnull(blnhold,0)=0 " & ReportFilter)

            Else
                ' Any other name is read from "tbl" plus that name, for example "Sales" reads
                ' tblSales.
                objsqlx.Execute(" CREATE VIEW [dbo].[vWtempViewWithFilter] AS " _
                 & "SELECT    tblSales.VchtypeID,   InvId, tblSales.InvNo, tblSales.AutoNum, tblSales.Prefix, InvDate,vsinvdate,  MOP, LedgerId, Party, Discount, TaxAmt, GrossAmt, BillAmt, " _
                & "Cancelled, OtherExpense, Taxable, NonTaxable, ItemDiscountTotal, RoundOff, SortNumber, DiscPer, CashDiscount, " _
                & "             NetAmount, CashPaid, CardPaid, CGSTTotal, GSTType, SGSTTotal, IGSTTotal, PartyGSTIN, BillType, FloodCessTot,blnHold, QtyTotal, AgentCommAmount, TaxType, MobileNo    ,ExtraCharges         , dbo.tblVchType.ParentID, tblSales.CessAmountTot, tblSales.QtyCompCessAmount  " _
                & "FROM       tbl" & tableName & " as tblSales INNER JOIN dbo.tblVchType ON tblSales.VchTypeID = dbo.tblVchType.VchTypeID  where cancelled=0 and isnull(blnhold,0)=0 " & ReportFilter)

            End If

        Catch ex As Exception

        End Try
    End Function

#Region "vchfilter"
    Private Sub MakeReportToCsv(myquery As String, strReportKey As String, SqlSumFields As String)
        Try



            If My.Computer.FileSystem.DirectoryExists("C:\GalbeDor\Report") = False Then
                My.Computer.FileSystem.CreateDirectory("C:\GalbeDor\Report")
            End If

            ' Punctuation and spaces are stripped from the key, and the timestamp loses its
            ' spaces: key "Sales Report." gives "SalesReport" followed by the time and ".csv".
            Dim SavepathfromServer As String = "C:\GalbeDor\Report\" & strReportKey.Replace(".", "").Replace(",", "").Replace("/", "").Replace("\", "").Replace("?", "").Replace(" ", "") & Format(Now, "dd-MMM-yyyy hhmmss").Replace(" ", "") & ".csv"


            Dim csvQryFld As String = String.Empty
            ' Split with a limit of 6 returns at most six pieces, and the last one keeps the rest:
            ' "a,b,c,d,e,f,g" yields "f,g", so the first five items are dropped. Fewer than five
            ' commas makes index 5 fail, and the error is shown in the catch.
            If myquery.IndexOf(",") > 0 Then

                csvQryFld = myquery.Split({","c}, 6)(5)
            End If
            createCSV("Select " & csvQryFld, SavepathfromServer, SqlSumFields)

            ' The path is passed unquoted; because all spaces were removed from the file name, the
            ' argument stays a single token under the fixed folder.
            Dim prc1 As Process = New Process
            prc1.StartInfo.FileName = "Excel"
            prc1.StartInfo.Arguments = SavepathfromServer
            prc1.Start()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Public Sub insertreportfield(name As String, keyname As String, deactivated As String)
        Try

            Dim objreadsql As sqlControl
            objreadsql = New sqlControl
            Dim stringreadcostcentre As String() = {"@name", "@keyname", "@liststring"}
            Dim stringreadcostcentrevalue As String() = {name, keyname, deactivated}
            objreadsql.insertsp("sp_readReportFields", stringreadcostcentre, stringreadcostcentrevalue)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
#End Region
End Class
