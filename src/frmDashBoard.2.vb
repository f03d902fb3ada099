' Fills the dashboard form with ledger balances and sales charts for the application date.
' Loadwindow seeds the shared from/to dates and replays the Home button, while the load handler
' applies colours and calls FillBankCashReceivablePayable. That routine sums voucher rows per
' account group into six text boxes. FillSalesGraph finds the latest sales date on or before the
' application date and sends several grouped queries to mdlGraph.FillGraph, one chart each. Every
' query is built as text, with dates formatted into it and the shared mstrCCIDsql fragment spliced
' into each sales WHERE clause.
Imports BarcodeFree
Imports System.IO
Imports MessagingToolkit.Barcode
Imports QRCoder.QRCodeGenerator

Partial Public Class frmDashBoard
    Inherits System.Windows.Forms.Form

    Sub Loadwindow()
        ' Both ends of the shared date range are set to the application date, so the range covers
        ' that one day.
        mfromdate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
        MTodate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
        countexpiryitemshow()

        countsuppliervisited()

        ' Calls the Home button handler directly with fresh arguments, so the form opens in the
        ' same state as a Home click.
        btnHome_Click(New Object, New EventArgs)


    End Sub

    Private Sub mecaption_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mecaption.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Capture is released first so that Windows, not the label, handles the drag that
            ' follows.
            mecaption.Capture = False
            ' 0xA1 is the Windows non-client left-button-down message, and hit-test code 2 is the
            ' caption. Sending it makes a drag on this label move the borderless form like a title
            ' bar.
            Dim msg As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
            Me.DefWndProc(msg)
        End If
    End Sub
    Private Sub WindowClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WindowClose.Click
        Me.Close()
    End Sub


    Private Sub frmDashBoard_Load(sender As Object, e As EventArgs)
        Try

            Me.Windowframe.BackColor = My.Settings.MyBGColor
            panelFrame.BackColor = My.Settings.MyBGColor
            ' Hiding the tab headers leaves page switching to code.
            tbDataDisplay.HideTabs = True

            Dim WS As New WindowStyles
            tlpLeftButton.HorizontalScroll.Visible = False
            FillUserActivity()
            FillBankCashReceivablePayable()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub



    Private Sub FillBankCashReceivablePayable()
        Try

            Dim mrsRecon As New sqlControl
            Dim strJoin = ""

            Dim mstrSqlConditionDate = ""
            ' Each box is reset before querying, so a group that returns no row shows the
            ' placeholder instead of a stale figure.
            txtSuppliers.Text = "00.000"
            txtCustomers.Text = "00.000"
            txtCashBalance.Text = "00.000"
            txtBankBalance.Text = "00.000"
            txtUnclearedPayable.Text = "00.000"
            txtUnclearedReceivable.Text = "00.000"


            ' Only an upper bound is applied, so the balances are cumulative up to and including
            ' the application date, not that day's movement.
            mstrSqlConditionDate = "and vchdate <='" & Format(mdlMain.DCSApp.AppDate, "dd/MMM/yyyy") & "'"

            Dim selectionCriteria2 As String
            selectionCriteria2 = " OR tblAccountgroup.AccountGroupID in(2,3)"
            Dim mstrGroupID As String = "2,3"

            Dim mrsday As New sqlControl
            ' Nets debit minus credit for each account group whose parent or own ID is in the
            ' listed set, counting only vouchers with optional = 0. For example, debits of 500 and
            ' credits of 200 give 300.
            mrsday.Open("" _
                        & " select Sum(Amountd-Amountc) as Amount,AccountGroup as GroupName,ParentID,tblAccountgroup.AccountGroupID,HID from tblVoucher,tblLedger,tblAccountgroup where" _
                        & "  tblVoucher.DrLID = tblLedger.lid " _
                        & " and optional = 0 And tblAccountgroup.Accountgroupid = tblLedger.Accountgroupid   " _
                        & strJoin _
                        & mstrSqlConditionDate _
                        & " and (ParentID in( " & mstrGroupID & ")" & selectionCriteria2 & " ) " _
                        & " group by AccountGroup,ParentID,tblAccountgroup.AccountGroupID,HID " _
                        & " ")

            Do While Not mrsday.eof
                ' Val turns a non-numeric or empty ID into 0, which matches no branch, so that row
                ' is skipped.
                Dim xxz As Double = Val(mrsday!AccountgroupID)

                If xxz = 11 Then 'Suppliers
                    txtSuppliers.Text = FormatAmt(mrsday!Amount, "")
                ElseIf xxz = 10 Then 'customers
                    txtCustomers.Text = FormatAmt(mrsday!Amount, "")
                ElseIf xxz = 17 Then 'Cash
                    txtCashBalance.Text = FormatAmt(mrsday!Amount, "")
                ElseIf xxz = 16 Then 'Bank
                    txtBankBalance.Text = FormatAmt(mrsday!Amount, "")
                End If
                mrsday.MoveNext()
            Loop

            Dim sqlRCP As String
            ' Limited to group 16 and optional = 1 vouchers, with debit and credit summed
            ' separately rather than netted.
            sqlRCP = "select Sum(Amountd) as Debit ,Sum(Amountc) as Credit,AccountGroup as GroupName,ParentID,tblAccountgroup.AccountGroupID,HID from tblVoucher,tblLedger,tblAccountgroup where" _
                       & "  tblVoucher.DrLID = tblLedger.lid " _
                       & " and optional = 1 And tblAccountgroup.Accountgroupid=16 And tblAccountgroup.Accountgroupid = tblLedger.Accountgroupid   " _
                       & strJoin _
                       & mstrSqlConditionDate _
                       & " and (ParentID in( 2,3) OR tblAccountgroup.AccountGroupID in(2,3) )  group by AccountGroup,ParentID,tblAccountgroup.AccountGroupID,HID  "

            mrsRecon.Open(sqlRCP)

            ' Only the first returned row is read, and its credit and debit fill the payable and
            ' receivable boxes.
            If Not mrsRecon.eof Then


                txtUnclearedPayable.Text = FormatAmt(mrsRecon!Credit, "")
                txtUnclearedReceivable.Text = FormatAmt(mrsRecon!Debit, "")

            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub FillSalesGraph()

        Try
            Dim InvDate As Date = Format(DCSApp.AppDate, "dd-MMM-yyyy")
            ' MAX without GROUP BY returns one row even when no sale qualifies, so the empty test
            ' below, not the eof test, is the path that falls back to the application date.
            Dim sqlDate = "Select max(InvDate)  as InvDate from tblSales where Invdate<='" & CDate(Format(DCSApp.AppDate, "dd-MMM-yyyy")) & "'"
            Dim mrsmaxdate As New sqlControl
            mrsmaxdate.Open(sqlDate)

            If Not mrsmaxdate.eof Then

                If mrsmaxdate!InvDate = "" Then
                    InvDate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                Else
                    ' The latest earlier sales date replaces the application date, so the charts
                    ' show the most recent trading day rather than an empty one.
                    InvDate = Format(CDate(mrsmaxdate!InvDate), "dd/MMM/yyyy")
                End If

            Else
                InvDate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
                ' With no row at all, no chart is filled and the earlier charts keep their
                ' contents.
                Return
            End If

            Dim sqlstr = ""
            Dim seriesX = ""
            Dim seriesY = ""
            Dim SortParameterY = ""
            Dim title = "Daily Sales " & Format(InvDate, "dd-MMM-yyyy")
            ' BETWEEN includes both ends, so subtracting 7 days yields eight daily columns. For
            ' example, an InvDate of the 10th covers the 3rd through the 10th. mstrCCIDsql sits
            ' between two conditions, so it must be empty or a complete clause starting with AND.
            sqlstr = "SELECT        dbo.tblSales.InvDate, SUM(dbo.tblSales.BillAmt) AS BillAmount " _
                    & " FROM            dbo.tblSales INNER JOIN dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID" _
                    & " WHERE   (InvDate BETWEEN '" & Format(DateAdd(DateInterval.Day, -7, InvDate), "dd/MMM/yyyy") & "' AND '" & Format(InvDate, "dd/MMM/yyyy") & "') " & mstrCCIDsql & " and     (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.Cancelled = 0)" _
                    & " GROUP BY dbo.tblSales.InvDate, dbo.tblVchType.ParentID" _
                    & "         HAVING(dbo.tblVchType.ParentID = 1)"
            seriesX = "InvDate"
            seriesY = "BillAmount"
            SortParameterY = "BillAmount"
            mdlGraph.FillGraph(Chart1, sqlstr, "Column", title, seriesX, seriesY)

            title = "User Sales  " & Format(InvDate, "dd-MMM-yyyy")
            ' Per-user totals cover the single chosen date and only voucher types whose ParentID
            ' is 1.
            sqlstr = "SELECT        dbo.tblUserMaster.UserName, SUM(dbo.tblSales.BillAmt) AS BillAmt" _
                    & " FROM            dbo.tblSales INNER JOIN dbo.tblUserMaster ON dbo.tblUserMaster.UserID = dbo.tblSales.UserID INNER JOIN" _
                    & " dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID" _
                    & " WHERE        (dbo.tblSales.Cancelled = 0) AND (dbo.tblSales.blnHold = 0) " & mstrCCIDsql & " and Invdate  = '" & Format(InvDate, "dd-MMM-yyyy") & "' AND (dbo.tblVchType.ParentID = 1)" _
                    & " GROUP BY dbo.tblUserMaster.UserName"
            seriesX = "UserName"
            seriesY = "BillAmt"
            SortParameterY = "BillAmt"
            mdlGraph.FillGraph(Chart2, sqlstr, "Doughnut", title, seriesX, seriesY)

            title = "MOP Wise  " & Format(InvDate, "dd-MMM-yyyy")
            sqlstr = "select MOP , Sum(Billamt) as BillAmt from tblsales  " _
                    & " where Cancelled = 0 and blnHold=0 " & mstrCCIDsql & " and Invdate  = '" & Format(InvDate, "dd-MMM-yyyy") & "' Group by MOP"
            seriesX = "MOP"
            seriesY = "BillAmt"
            SortParameterY = "BillAmt"
            title = "Top 10  Category Sales  " & Format(InvDate, "dd-MMM-yyyy")
            ' Category totals add line net amounts, not bill amounts, and TOP (10) limits the
            ' doughnut to at most ten slices.
            sqlstr = "SELECT        TOP (10) dbo.tblCategories.Category, SUM(dbo.tblSalesItem.INetAmount) AS InetAmount" _
                     & " FROM            dbo.tblSales INNER JOIN dbo.tblSalesItem ON dbo.tblSalesItem.InvID = dbo.tblSales.InvId INNER JOIN dbo.tblItemMaster ON dbo.tblItemMaster.ItemID = dbo.tblSalesItem.ItemId INNER JOIN" _
                     & "                         dbo.tblCategories ON dbo.tblCategories.CategoryID = dbo.tblItemMaster.CategoryID INNER JOIN" _
                     & "                         dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID" _
                     & " WHERE        (dbo.tblSales.Cancelled = 0) " & mstrCCIDsql & " AND (dbo.tblSales.blnHold = 0)" _
                     & " AND (Invdate  = '" & Format(InvDate, "dd-MMM-yyyy") & "') AND (dbo.tblVchType.ParentID = 1)" _
                     & " GROUP BY dbo.tblCategories.Category"

            seriesX = "category"
            seriesY = "InetAmount"
            SortParameterY = "InetAmount"

            mdlGraph.FillGraph(Chart3, sqlstr, "Doughnut", title, seriesX, seriesY)

            title = "Top 10  Manufacturer Sales  " & Format(InvDate, "dd-MMM-yyyy")
            ' The HAVING on ParentID filters the same voucher types as the WHERE clauses above,
            ' because ParentID is also a grouping column.
            sqlstr = "SELECT        TOP (10) dbo.tblManufacturer.MnfName, SUM(dbo.tblSalesItem.INetAmount) AS InetAmount" _
                     & " FROM            dbo.tblSales INNER JOIN dbo.tblSalesItem ON dbo.tblSalesItem.InvID = dbo.tblSales.InvId INNER JOIN" _
                     & " dbo.tblItemMaster ON dbo.tblItemMaster.ItemID = dbo.tblSalesItem.ItemId INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID INNER JOIN" _
                     & " dbo.tblVchType ON dbo.tblSales.VchTypeID = dbo.tblVchType.VchTypeID" _
                     & " WHERE        (dbo.tblSales.Cancelled = 0) " & mstrCCIDsql & " AND (dbo.tblSales.blnHold = 0) AND (dbo.tblSales.InvDate = '" & Format(InvDate, "dd-MMM-yyyy") & "')" _
                     & " GROUP BY dbo.tblManufacturer.MnfName, dbo.tblVchType.ParentID" _
                     & "             HAVING(dbo.tblVchType.ParentID = 1)"
            seriesX = "MnfName"
            seriesY = "InetAmount"
            SortParameterY = "InetAmount"

            mdlGraph.FillGraph(Chart4, sqlstr, "Doughnut", title, seriesX, seriesY)

        Catch ex As Exception
            ' Any failure in building or filling the charts is shown as one warning, and the
            ' remaining charts are not filled.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub SampleChart()

    End Sub
End Class
