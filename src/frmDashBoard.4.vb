' Fills a shared dashboard display with one view at a time. Each Fill routine passes a grid query
' and dgvDisplay to loadcontrol, styles the grid, sends a summary query to FillGraph for
' chartDisplay, reads totals through a sqlControl into the four footer label/text pairs, and then
' selects a page of tbDataDisplay. MstrDisplayType and lblDisplayHeading record which view is
' showing. The button handlers show a waiting cursor around a fill call. Every routine clears all
' eight footer controls before writing its own, so totals from the previous view do not remain on
' screen.
Partial Public Class frmDashBoard
    Inherits System.Windows.Forms.Form

#Region "Display procedures"
    Private Sub FillPendingOrders()
        Try
            ' This replaces the type and heading that btnOrders_Click sets just before calling
            ' this routine.
            MstrDisplayType = "Pending Orders"
            lblDisplayHeading.Text = "Headsup you have Orders to be furnished"
            ' Lists orders that are not converted (a NULL BlnConverted counts as 0), have a
            ' voucher type whose ParentID is 14, and have an EffectiveDate on or after
            ' DCSApp.AppDate. The date is written into the SQL as text in dd/MMM/yyyy form and
            ' parsed back with CONVERT.
            Dim Strsql As String = " SELECT   dbo.tblOrder.InvId, dbo.tblOrder.InvNo AS OrderNo, dbo.tblOrder.InvDate AS OrderDate, dbo.tblOrder.EffectiveDate AS ExecutionDate, dbo.tblVchType.VchType, " _
                                 & " dbo.tblOrder.BillAmt " _
                                 & "FROM            dbo.tblOrder INNER JOIN " _
                                 & "                         dbo.tblVchType ON dbo.tblOrder.VchTypeID = dbo.tblVchType.VchTypeID " _
                                 & "WHERE        (ISNULL(dbo.tblOrder.BlnConverted, 0) = 0) AND (dbo.tblVchType.ParentID = 14) AND (dbo.tblOrder.EffectiveDate >= CONVERT(DATETIME, '" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "', 102)) "

            loadcontrol(dgvDisplay,
                            Strsql, False, False, True, True)
            dgvDisplay.ColumnHeadersVisible = True
            Dim ClsStyle As WindowStyles = New WindowStyles
            ClsStyle.GridDashBOard(dgvDisplay)
            ' The font is set after GridDashBOard, so this size wins over any font that styling
            ' applies.
            dgvDisplay.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            '*************************GRAPH**********************************
            Dim StrSql1 As String = "SELECT        TOP (1000) dbo.tblOrder.EffectiveDate AS ExecutionDate, SUM(dbo.tblOrder.BillAmt) AS Value" _
             & " FROM            dbo.tblOrder INNER JOIN " _
                                 & "dbo.tblVchType ON dbo.tblOrder.VchTypeID = dbo.tblVchType.VchTypeID " _
                                 & "GROUP BY dbo.tblOrder.EffectiveDate, dbo.tblVchType.ParentID, dbo.tblOrder.BlnConverted " _
                                 & "HAVING        (dbo.tblVchType.ParentID = 14) AND (ISNULL(dbo.tblOrder.BlnConverted, 0) = 0) "
            FillGraph(chartDisplay, StrSql1, "RangeColumn", "DateWise Orders", "ExecutionDate", "Value")

            '***********************************************************************
            Dim Mdt As New sqlControl
            ' Uses the same WHERE clause as the grid, so the footer count and total match the rows
            ' listed above.
            Mdt.Open("SELECT        COUNT(dbo.tblOrder.InvNo) AS Count, SUM(dbo.tblOrder.BillAmt) AS Value " _
                               & "FROM            dbo.tblOrder INNER JOIN " _
                               & "                         dbo.tblVchType ON dbo.tblOrder.VchTypeID = dbo.tblVchType.VchTypeID " _
                               & "WHERE        (ISNULL(dbo.tblOrder.BlnConverted, 0) = 0) AND (dbo.tblVchType.ParentID = 14) AND (dbo.tblOrder.EffectiveDate >= CONVERT(DATETIME, '" & Format(DCSApp.AppDate, "dd/MMM/yyyy") & "', 102))")

            lblFooter4.Text = ""
            txtFooter4.Text = ""
            lblFooter3.Text = ""
            txtFooter3.Text = ""
            lblFooter2.Text = ""
            txtFooter2.Text = ""
            lblFooter1.Text = ""
            txtFooter1.Text = ""
            ' Only footer slots 4 and 3 are used here. Slots 2 and 1 stay blank after the clearing
            ' above.
            lblFooter4.Text = "Total Order"
            txtFooter4.Text = Mdt("Value")

            lblFooter3.Text = "Number Of Orders"
            txtFooter3.Text = Mdt("Count")
            ' Selects the third page, because the index is zero-based.
            tbDataDisplay.SelectedIndex = 2
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillStockRequests()
        Try
            MstrDisplayType = "Pending Stock Requests"
            lblDisplayHeading.Text = "Headsup you have Pending Stock Requests to be monitored"
            ' A request counts as pending while ReceiptVchtypeID is 0. PendingDays counts
            ' calendar-day boundaries up to GETDATE(). For example, a request issued late
            ' yesterday shows 1, not 0. The inner joins drop any row that lacks a matching ledger
            ' or either cost centre.
            Dim Strsql As String = " SELECT        TOP (100) PERCENT trackingID, dbo.tblIssuereceiptTracking.TrackingNo,DATEDIFF(Day, dbo.tblIssuereceiptTracking.IssueDate, GETDATE()) AS PendingDays, " _
                  & " dbo.tblIssuereceiptTracking.IssueDate, dbo.tblIssuereceiptTracking.IssueTime, dbo.tblLedger.LedgerName, dbo.tblLedger.MobileNo, dbo.tblLedger.Address, " _
                  & "                         tblCostCentre_1.CCName AS Source, dbo.tblCostCentre.CCName AS Destination " _
                  & "FROM            dbo.tblIssuereceiptTracking INNER JOIN " _
                  & "                         dbo.tblLedger ON dbo.tblIssuereceiptTracking.IssueLedgerID = dbo.tblLedger.LID INNER JOIN " _
                  & "                         dbo.tblCostCentre AS tblCostCentre_1 ON dbo.tblIssuereceiptTracking.SourceCCID = tblCostCentre_1.CCID INNER JOIN " _
                  & "                         dbo.tblCostCentre ON dbo.tblIssuereceiptTracking.DestCCID = dbo.tblCostCentre.CCID " _
                  & "WHERE        (dbo.tblIssuereceiptTracking.ReceiptVchtypeID = 0) " _
                  & "ORDER BY dbo.tblIssuereceiptTracking.IssueDate, dbo.tblIssuereceiptTracking.IssueTime"
            loadcontrol(dgvDisplay,
                            Strsql, False, False, True, True)
            dgvDisplay.ColumnHeadersVisible = True
            Dim ClsStyle As WindowStyles = New WindowStyles
            ClsStyle.GridDashBOard(dgvDisplay)
            dgvDisplay.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            '****************************GRAPH***********************************
            Dim StrSql1 As String = "SELECT        TOP (100) PERCENT dbo.tblCostCentre.CCName AS Destination, DATEDIFF(Day, dbo.tblIssuereceiptTracking.IssueDate, GETDATE()) AS PendingDays " _
            & "FROM            dbo.tblIssuereceiptTracking INNER JOIN " _
            & "                         dbo.tblLedger ON dbo.tblIssuereceiptTracking.IssueLedgerID = dbo.tblLedger.LID INNER JOIN " _
            & "                         dbo.tblCostCentre AS tblCostCentre_1 ON dbo.tblIssuereceiptTracking.SourceCCID = tblCostCentre_1.CCID INNER JOIN " _
            & "                         dbo.tblCostCentre ON dbo.tblIssuereceiptTracking.DestCCID = dbo.tblCostCentre.CCID"
            FillGraph(chartDisplay, StrSql1, "RangeColumn", "CostCentre Wise Pending", "Destination", "PendingDays")
            '********************************************************************
            Dim Mdt1 As New sqlControl
            ' This count also has no ReceiptVchtypeID filter. It counts every tracking row that
            ' survives the three inner joins, not just the pending rows in the grid.
            Mdt1.Open("SELECT        TOP (100) PERCENT COUNT(dbo.tblIssuereceiptTracking.TrackingID) AS Numbers " _
            & "FROM            dbo.tblIssuereceiptTracking INNER JOIN " _
            & "                         dbo.tblLedger ON dbo.tblIssuereceiptTracking.IssueLedgerID = dbo.tblLedger.LID INNER JOIN " _
            & "                         dbo.tblCostCentre AS tblCostCentre_1 ON dbo.tblIssuereceiptTracking.SourceCCID = tblCostCentre_1.CCID INNER JOIN " _
            & "                         dbo.tblCostCentre ON dbo.tblIssuereceiptTracking.DestCCID = dbo.tblCostCentre.CCID")


            lblFooter4.Text = ""
            txtFooter4.Text = ""
            lblFooter3.Text = ""
            txtFooter3.Text = ""
            lblFooter2.Text = ""
            txtFooter2.Text = ""
            lblFooter1.Text = ""
            txtFooter1.Text = ""
            ' Slot 4 is cleared a second time. Only slot 3 receives a value in this view.
            lblFooter4.Text = ""
            txtFooter4.Text = ""
            lblFooter3.Text = "Tot Pending"
            txtFooter3.Text = Mdt1("Numbers")
            tbDataDisplay.SelectedIndex = 2
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Fillcheques()
        Try
            MstrDisplayType = "Cheques"

            ' The cheque view leaves the heading empty instead of showing a message.
            lblDisplayHeading.Text = ""
            ' The view's column names contain spaces, so they are bracketed and aliased to names
            ' without spaces for the grid. Rows are sorted by voucher type and then by date, and
            ' only the first 1000 are shown.
            Dim Strsql As String = " SELECT TOP (1000) [Id] " _
                & "      ,[Inv Date] as [InvDate] " _
                & "      ,[Inv no] as [InvNo] " _
                & "      ,[VchType] " _
                & "      ,[Bill amount] as [BillAmt] " _
                & "      ,[Status] " _
                & "      ,[Cheque no] as [ChequeNo] " _
                & "      ,[Bank name] as [BankName] " _
                & " FROM [VwChequeRegister] Order by VchType,invdate  "
            loadcontrol(dgvDisplay,
                            Strsql, False, False, True, True)
            dgvDisplay.ColumnHeadersVisible = True
            Dim ClsStyle As WindowStyles = New WindowStyles
            ClsStyle.GridDashBOard(dgvDisplay)
            dgvDisplay.Font = New Font("Arial Narrow", Convert.ToSingle(13), FontStyle.Regular)
            '****************************GRAPH***********************************
            Dim StrSql1 As String = "SELECT        TOP (100) PERCENT SUM([Bill amount]) AS Value, Status             FROM dbo.VwChequeRegister GROUP BY Status"
            FillGraph(chartDisplay, StrSql1, "RangeColumn", "Cheque Status wise value", "Status", "Value")
            '********************************************************************
            Dim Mdt1 As New sqlControl
            ' Returns one row per VchType with its summed amount. The loop below places these rows
            ' into the footer slots.
            Mdt1.Open("SELECT        TOP (100) PERCENT SUM([Bill amount]) AS Value, VchType             FROM dbo.VwChequeRegister GROUP BY VchType")


            lblFooter4.Text = ""
            txtFooter4.Text = ""
            lblFooter3.Text = ""
            txtFooter3.Text = ""
            lblFooter2.Text = ""
            txtFooter2.Text = ""
            lblFooter1.Text = ""
            txtFooter1.Text = ""
            ' The counter i maps the rows to the footer slots in reverse order: row 1 goes to slot
            ' 4, row 2 to slot 3, and so on. With three voucher types, slots 4, 3 and 2 are filled
            ' and slot 1 stays blank. Rows after the fourth are read but match no Case, so they
            ' are not shown. The query has no ORDER BY, so the server's row order decides which
            ' type lands in which slot.
            Dim i As Integer = 1
            Do While Not Mdt1.eof()
                Select Case i
                    Case 1
                        lblFooter4.Text = Mdt1("VchType")
                        txtFooter4.Text = Mdt1("Value")
                    Case 2
                        lblFooter3.Text = Mdt1("VchType")
                        txtFooter3.Text = Mdt1("Value")
                    Case 3
                        lblFooter2.Text = Mdt1("VchType")
                        txtFooter2.Text = Mdt1("Value")
                    Case 4
                        lblFooter1.Text = Mdt1("VchType")
                        txtFooter1.Text = Mdt1("Value")
                End Select
                i = i + 1
                ' MoveNext must run on every pass, or eof() would never become true and the loop
                ' would not end.
                Mdt1.MoveNext()
            Loop
            tbDataDisplay.SelectedIndex = 2
        Catch ex As Exception
        End Try
    End Sub
#End Region


    Private Sub lblPyable_Click(sender As Object, e As EventArgs) Handles lblPyable.Click


    End Sub

    Private Sub btnOrders_Click(sender As Object, e As EventArgs) Handles btnOrders.Click
        Try
            ' The waiting cursor is reset on both the normal path and the Catch path.
            Me.Cursor = Cursors.AppStarting
            ' The type and heading set here are overwritten inside FillPendingOrders.
            MstrDisplayType = "Pending Sales Orders"
            lblDisplayHeading.Text = MstrDisplayType
            FillPendingOrders()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnBillsonHold_Click(sender As Object, e As EventArgs) Handles BtnBillsonHold.Click
        Me.Cursor = Cursors.AppStarting
        ' There is no Try here, so the cursor goes back to Default only if FillBillsOnHold returns
        ' normally.
        FillBillsOnHold()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAnalyze_Click(sender As Object, e As EventArgs) Handles btnAnalyze.Click
        Try
            Me.Cursor = Cursors.AppStarting
            FillAnalyseMe()
            ' Selects the fourth page, where the fill routines in this file select index 2.
            tbDataDisplay.SelectedIndex = 3
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
