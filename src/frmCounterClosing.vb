''' <summary>
''' Counter closing report of a sales voucher type: the day's bills of that type, counted and
''' summed per user and mode of payment, less the returns of the connecting (return) voucher
''' type when one is given. The caller sets the three members before ShowDialog.
''' </summary>
Public Class frmCounterClosing
    Public MVchTypeID As Long
    Public mvchdate As Date
    Public MConnectingVchTypeID As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Courier New is fixed-width, so the columns that ShowReport pads to 30 and 14 characters line
    ''' up in txtSummary.
    ''' </summary>
    Private Sub frmCounterClosing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
            txtSummary.Font = New Font("Courier New", 10)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ' The default instance is shown again for each closing, so the report is rebuilt every time it
    ' becomes visible, from the members the caller has just set.
    Private Sub frmCounterClosing_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged also fires when the form is hidden, so the report is built only when the
        ' form becomes visible.
        If Not Me.Visible Then Exit Sub
        Try
            lblVchType.Text = GetTableValue("tblVchType", "VchType", " where VchTypeID=" & Val(MVchTypeID)) & ""
            ' A date the caller has not set is still Date.MinValue, so the report falls back to
            ' the application date.
            If mvchdate = Date.MinValue Then mvchdate = DCSApp.AppDate
            dtpDate.Value = mvchdate
            ' ShowReport reads dtpDate, not mvchdate, so a date the user picks later is used by
            ' Refresh while mvchdate keeps its old value.
            ShowReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub ShowReport()
        Try
            Cursor = Cursors.WaitCursor
            Dim rs As New sqlControl
            ' Cancelled and held bills are left out.
            Dim strWhere As String = " where s.VchTypeID = @VchTypeID and s.InvDate >= @FromDate and s.InvDate < @ToDate and isnull(s.Cancelled,0) = 0 and isnull(s.blnHold,0) = 0 "
            rs.AddParam("@VchTypeID", MVchTypeID)
            rs.AddParam("@FromDate", dtpDate.Value.Date)
            ' The range is half-open: from midnight of the chosen day up to but not including the
            ' next midnight. A bill at 23:59 is counted, but one at the next day's midnight is
            ' not, whatever time part InvDate holds.
            rs.AddParam("@ToDate", dtpDate.Value.Date.AddDays(1))
            rs.Open("select isnull(u.UserName,'') as UserName, isnull(s.MOP,'') as MOP, count(*) as Bills, sum(s.BillAmt) as Amount from tblSales s left outer join tblUserMaster u on u.UserID = s.UserID " & strWhere & " group by u.UserName, s.MOP order by u.UserName, s.MOP")
            DGVSummary.DataSource = rs.sqlDT
            If DGVSummary.Columns.Contains("Amount") Then
                DGVSummary.Columns("Amount").DefaultCellStyle.Format = "#0.00"
                DGVSummary.Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

            ' Totals per mode of payment, then the returns and the net.
            Dim dicMOP As New Dictionary(Of String, Double)
            Dim dblSales As Double = 0
            Dim lngBills As Long = 0
            For Each dr As DataRow In rs.sqlDT.Rows
                Dim strMOP As String = dr("MOP").ToString
                If Not dicMOP.ContainsKey(strMOP) Then dicMOP(strMOP) = 0
                dicMOP(strMOP) += Val(dr("Amount").ToString)
                dblSales += Val(dr("Amount").ToString)
                lngBills += Val(dr("Bills").ToString)
            Next
            ' Both stay 0 when no connecting type is given.
            Dim dblReturns As Double = 0
            Dim lngReturns As Long = 0
            If MConnectingVchTypeID <> 0 Then
                Dim rsRet As New sqlControl
                rsRet.AddParam("@VchTypeID", MConnectingVchTypeID)
                rsRet.AddParam("@FromDate", dtpDate.Value.Date)
                rsRet.AddParam("@ToDate", dtpDate.Value.Date.AddDays(1))
                ' With no GROUP BY, count(*) always returns one row. On a day without returns,
                ' Amount is NULL, its text is empty, and Val turns it into 0.
                rsRet.Open("select count(*) as Bills, sum(s.BillAmt) as Amount from tblSales s " & strWhere)
                If Not rsRet.eof Then
                    dblReturns = Val(rsRet("Amount").ToString)
                    lngReturns = Val(rsRet("Bills").ToString)
                End If
            End If

            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(DCSApp.CompanyName)
            sb.AppendLine("Counter Closing : " & lblVchType.Text & "  " & Format(dtpDate.Value, "dd/MMM/yyyy"))
            sb.AppendLine(New String("-"c, 44))
            For Each kv As KeyValuePair(Of String, Double) In dicMOP
                ' An empty mode of payment is shown as "(none)". The 30 + 14 padding matches the
                ' 44-dash rule.
                sb.AppendLine(CStr(IIf(kv.Key = "", "(none)", kv.Key)).PadRight(30) & FormatAmt(kv.Value).PadLeft(14))
            Next
            sb.AppendLine(New String("-"c, 44))
            sb.AppendLine(("Sales (" & lngBills & " bills)").PadRight(30) & FormatAmt(dblSales).PadLeft(14))
            ' The Returns and Net lines appear only when a connecting type was given.
            If MConnectingVchTypeID <> 0 Then
                sb.AppendLine(("Returns (" & lngReturns & " bills)").PadRight(30) & FormatAmt(dblReturns).PadLeft(14))
                sb.AppendLine("Net".PadRight(30) & FormatAmt(dblSales - dblReturns).PadLeft(14))
            End If
            txtSummary.Text = sb.ToString
            Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on the error path as well, so a failed query does not leave the
            ' wait cursor showing.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ShowReport()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
