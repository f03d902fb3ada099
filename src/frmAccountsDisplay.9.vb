' Builds a ratio-analysis table on the accounts display form for a chosen date range. FillRatioz
' takes gross and net profit from ProfitAndLossAccount and opening and closing stock from
' GetStockValue, then runs a series of SQL totals over sales, ledgers and vouchers through a
' single reused sqlControl. Period figures such as sales and expenses are limited to the range,
' while asset and liability balances count every voucher up to the end date. The grid dgvDetails
' is then rebuilt with fresh columns and one row per ratio, dividing only when the divisor is
' non-zero.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.sqlClient
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dgvDetails with ratio rows for FromDate to ToDate. Every error is routed to the
    ''' handler at the end, which reports it and resumes at the next statement, so a failed query or
    ''' division leaves later figures at their current values while the rest of the table is still
    ''' built.
    ''' </summary>
    Sub FillRatioz(ByVal FromDate As Date, ByVal ToDate As Date)
        On Error GoTo ErrFillRoutez
        Dim GrossProfit As Double
        Dim sales As Double
        Dim OperatingCost As Double
        Dim DirectExp As Double
        Dim AdministrativeExp As Double
        Dim SellingAndDistribution As Double
        Dim NetProfit As Double
        Dim FixedAsset As Double
        Dim CurrentAsset As Double
        Dim CurrentLiability As Double
        Dim QuickAsset As Double
        Dim OpeningStock As Double
        Dim ClosingStock As Double
        Dim COGS As Double
        Dim AverageStockValue As Double
        Dim CashInHand As Double
        ' One sqlControl serves all the queries below; each Open replaces the previous result set,
        ' so each loop must finish reading before the next Open.
        Dim oDs As New sqlControl
        dtpfrom.Value = FromDate
        dtpTo.Value = ToDate
        ' GrossProfit starts at zero and is handed to the profit-and-loss routine before anything
        ' reads it; COGS and the gross profit row both use its value after this call.
        NetProfit = ProfitAndLossAccount(GrossProfit)
        ' Records in the form-level MStrDisplayType which report now occupies the grid.
        MStrDisplayType = "FillRatioz"
        lblCaption.Text = "Ratio Analysis"
        Dim StrItems As String = getcheckeditemdataSpecial(LstCostCentre)
        ' The test compares the two dates as formatted text, not as dates. If it passes, opening
        ' stock is read at the from date with the flag True; otherwise it is the stock as of the
        ' day before the from date with the flag False.
        If Not Format$(dtpfrom.Value, "dd/MMM/yyyy") > Format$(DCSApp.FyStartDate, "dd/MMM/yyyy") Then
            Dim oDs3 As New sqlControl
            OpeningStock = Val(GetStockValue(dtpfrom.Value, True, StrItems))
        Else
            OpeningStock = Val(GetStockValue(DateAdd("D", -1, dtpfrom.Value), False, StrItems))
        End If
        ' Closing stock is taken as of the to date, reformatted and converted back to a Date so
        ' only the day part is passed.
        ClosingStock = Val(GetStockValue(CDate(Format$(dtpTo.Value, "dd/MMM/yyyy")), False, StrItems))
        ' Sales total bill amount less tax for invoices in the range, leaving out voucher types
        ' whose parent is 18; with no row or a NULL sum, sales stays 0.
        oDs.Open("select Sum(BillAmt-TaxAmt) as Balance from tblSales where VchTypeID Not in (Select VchTypeID from tblVchType where ParentID=18 ) and Invdate between '" & Format$(dtpfrom.Value, "dd/MMM/yyyy") & "' and '" & Format$(dtpTo.Value, "dd/MMM/yyyy") & "'")
        If Not oDs.eof Then
            If Not IsDBNull(oDs!Balance) Then
                sales = Val(oDs!Balance)
            End If
        End If
        ' Example: sales 100000 and gross profit 25000 give COGS 75000.
        COGS = sales - GrossProfit 'openingStock + purchase + Direct_Expense - ClosingStock
        ' Example: opening 40000 and closing 60000 give an average of 50000, the divisor for
        ' inventory turnover.
        AverageStockValue = (ClosingStock + OpeningStock) / 2
        ' Direct expenses cover group 6, its direct children and any group whose HID hierarchy
        ' text contains ",6,", summed as debit minus credit per group over vouchers in the range.
        oDs.Open("SELECT Accountgroup, SUM(AmountD - AmountC) AS Balance FROM tblLedger AS l, TblVoucher AS V, tblAccountGroup AS G " &
                 "WHERE Optional=0 and  v.Drlid = L.LID and l.activestatus=1 AND      L.AccountGroupID = G.AccountGRoupID AND Vchdate between '" & FromDate & "' and '" & ToDate & "' and g.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=6 or ParentID=6 or HID LIke '%,6,%'   )  GROUP BY Accountgroup")
        Dim DirectExpTotal As Double = 0
        While Not oDs.eof
            ' Each group balance is made positive before adding, so balances of -200 and 500 give
            ' 700, not 300.
            DirectExpTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        Dim AdminstrationExpTotal As Double = 0
        ' Administrative expenses use the same query shape for the group 9 family.
        oDs.Open("SELECT Accountgroup, SUM(Amountd - Amountc) AS Balance FROM tblLedger AS l, TblVoucher AS V, tblAccountGroup AS G " &
                 "WHERE   Optional=0 and v.Drlid = L.LID and l.activestatus=1 AND      L.AccountGroupID = G.AccountGRoupID AND Vchdate between '" & FromDate & "' and '" & ToDate & "' and g.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=9 or ParentID=9 or HID LIke '%,9,%'   )  GROUP BY Accountgroup")
        While Not oDs.eof
            AdminstrationExpTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        OperatingCost = DirectExpTotal + AdminstrationExpTotal
        ' A Double local starts at 0, so the loop below accumulates from zero.
        Dim SellingAndDistributionTotal As Double
        oDs.Open("SELECT Accountgroup, SUM(Amountd - Amountc) AS Balance FROM tblLedger AS l, TblVoucher AS V, tblAccountGroup AS G " &
                 "WHERE   Optional=0 and v.Drlid = L.LID and l.activestatus=1 AND      L.AccountGroupID = G.AccountGRoupID AND Vchdate between '" & FromDate & "' and '" & ToDate & "' and g.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=9 or ParentID=9 or HID LIke '%,9,%'   ) GROUP BY Accountgroup")
        While Not oDs.eof
            SellingAndDistributionTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        ' Current liabilities are credit minus debit per group of nature 'Current Liability',
        ' excluding the group named SUPPLIER, over every voucher up to the to date rather than
        ' just the range.
        oDs.Open("Select sum(Amountc-Amountd) as Balance, Accountgroup From tblAccountGroup as A,tblLedger as L,tblvoucher as V where  Optional=0 and L.activestatus=1 and l.Lid=v.Drlid and l.AccountGroupid=a.Accountgroupid and  (accountgroup <>'SUPPLIER') and  nature='Current Liability' and v.Vchdate<='" & ToDate & "' group by Accountgroup")
        Dim CurrentLiabilityTotal As Double
        While Not oDs.eof
            CurrentLiabilityTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        ' Current assets take group 17 plus the children and HID descendants of group 2, excluding
        ' the group named CUSTOMER, as debit minus credit up to the to date.
        oDs.Open("Select sum(AmountD-AmountC) as Balance, Accountgroup From tblAccountGroup as A,tblLedger as L,tblvoucher as V where  Optional=0 and L.activestatus=1 and l.Lid=v.Drlid and (accountGroup<>'CUSTOMER') and l.AccountGroupid=a.Accountgroupid and  l.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=17 or ParentID=2 or HID LIke '%,2,%'   ) and v.Vchdate<='" & ToDate & "' group by Accountgroup")
        Dim CurrentAssetTotal As Double
        While Not oDs.eof
            CurrentAssetTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        ' Fixed assets are the group 8 family, debit minus credit up to the to date.
        oDs.Open("Select sum(AmountD-AmountC) as balance, Accountgroup From tblAccountGroup as A,tblLedger as L,tblvoucher as V where  Optional=0 and l.activestatus=1 and l.Lid=v.Drlid and l.AccountGroupid=a.Accountgroupid and  a.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=8 or ParentID=8 or HID LIke '%,8,%'   ) and v.Vchdate<='" & ToDate & "' group by Accountgroup")
        Dim FixedAssetTotal As Double
        While Not oDs.eof
            FixedAssetTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While
        ' The group 5 family is totalled as credit minus debit up to the to date.
        oDs.Open("Select sum(Amountc-Amountd) as Balance, Accountgroup From tblAccountGroup as A,tblLedger as L,tblvoucher as V where  Optional=0 and l.activestatus=1 and l.Lid=v.Drlid and l.AccountGroupid=a.Accountgroupid and  a.AccountGroupID in " &
                 "(SELECT AccountGroupID From tblAccountGroup where AccountGroupID=5 or ParentID=5 or HID LIke '%,5,%'   ) and v.Vchdate<='" & ToDate & "' group by Accountgroup")
        Dim SundryCreditorTotal As Double
        While Not oDs.eof
            SundryCreditorTotal += Math.Abs(Val(oDs!Balance))
            oDs.MoveNext()
        End While

        ' Quick assets are current assets less closing stock, kept at 0 when there are no current
        ' assets; for example 120000 less 60000 gives 60000.
        QuickAsset = 0
        If CurrentAssetTotal <> 0 Then
            QuickAsset = CurrentAssetTotal - ClosingStock
        End If
        ' The grid is rebuilt from scratch on each call so its column set matches the rows written
        ' below.
        dgvDetails.Rows.Clear()
        dgvDetails.Columns.Clear()
        Dim clmslno As New DataGridViewTextBoxColumn
        clmslno.HeaderText = "SLNO"
        clmslno.Name = "SLNO"
        clmslno.ReadOnly = True
        clmslno.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        clmslno.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        clmslno.SortMode = DataGridViewColumnSortMode.NotSortable
        clmslno.DefaultCellStyle.BackColor = Color.LightSkyBlue
        clmslno.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(clmslno)


        Dim Clmrationame As New DataGridViewTextBoxColumn
        Clmrationame.HeaderText = "RatioName"
        Clmrationame.Name = "RatioName"
        Clmrationame.ReadOnly = True
        Clmrationame.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Clmrationame.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Clmrationame.SortMode = DataGridViewColumnSortMode.NotSortable
        Clmrationame.DefaultCellStyle.BackColor = Color.LightSkyBlue
        Clmrationame.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(Clmrationame)

        Dim clmformula As New DataGridViewTextBoxColumn
        clmformula.HeaderText = "formula"
        clmformula.Name = "formula"
        clmformula.ReadOnly = True
        clmformula.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        clmformula.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        clmformula.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(clmformula)

        Dim clmvalues As New DataGridViewTextBoxColumn
        clmvalues.HeaderText = "Values"
        clmvalues.Name = "Values"
        clmvalues.ReadOnly = True
        ' Only the Values column uses a bold font, built from the saved font name and size
        ' settings.
        clmvalues.DefaultCellStyle.Font = New Font(My.Settings.FontName, My.Settings.FontSize, FontStyle.Bold)
        clmvalues.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        clmvalues.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        clmvalues.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(clmvalues)


        Dim Analysis As New DataGridViewTextBoxColumn
        Analysis.HeaderText = "Analysis"
        Analysis.Name = "Analysis"
        Analysis.ReadOnly = True
        Analysis.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Analysis.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Analysis.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(Analysis)

        ' DrillDownID, DrillDownType and Nature are hidden, and this routine writes no values into
        ' them.
        Dim ClmIns As New DataGridViewTextBoxColumn
        ClmIns.HeaderText = "DrillDownID"
        ClmIns.Name = "DrillDownID"
        ClmIns.ReadOnly = True
        ClmIns.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ClmIns.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ClmIns.Visible = False
        ClmIns.SortMode = DataGridViewColumnSortMode.NotSortable
        dgvDetails.Columns.Add(ClmIns)

        Dim clminss As New DataGridViewTextBoxColumn
        clminss.HeaderText = "DrillDownType"
        clminss.Name = "DrillDownType"
        clminss.ReadOnly = True
        clminss.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        clminss.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        clminss.Visible = False
        dgvDetails.Columns.Add(clminss)

        Dim ClmNature As New DataGridViewTextBoxColumn
        ClmNature.HeaderText = "Nature"
        ClmNature.Name = "Nature"
        ClmNature.ReadOnly = True
        ClmNature.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        clminss.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ClmNature.Visible = False
        dgvDetails.Columns.Add(ClmNature)


        ' Each row is added and then written through index Rows.Count - 1, the row just added; its
        ' serial number is that same index.
        With dgvDetails
            .Rows.Add("")
            ' Sales is made positive once here, so the Values text and every sales-based ratio
            ' below use the absolute figure.
            sales = Math.Abs(sales)
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "GROSS PROFIT RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Gross Profit x 100 / sales "
            .Item("Values", .Rows.Count - 1).Value = GrossProfit & "/ " & sales & " * " & 100 ' Gross Profit/sales * 100
            If sales <> 0 Then
                ' Example: gross profit 25000 over sales 100000 shows 25 followed by " % ",
                ' formatted with DCSApp.GBizAmt.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((GrossProfit * 100) / Math.Abs(sales)), DCSApp.GBizAmt) & " % "
            End If

            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "OPERATING COST RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "(Operating Cost x 100) / Sales"
            .Item("Values", .Rows.Count - 1).Value = "(" & OperatingCost & " * 100 / )" & sales '(Operating_Cost*100)/sales
            If sales <> 0 Then
                ' Operating cost is direct plus administrative expenses; for example 30000 over
                ' sales 100000 gives 30 %.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((OperatingCost * 100) / sales), DCSApp.GBizAmt) & " % "
            End If
            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "DIRECT EXPENSE RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "(Direct Exp. x 100) / Sales"
            .Item("Values", .Rows.Count - 1).Value = ""
            If sales <> 0 Then
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((DirectExpTotal * 100) / sales), DCSApp.GBizAmt) & " % "
            End If
            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "STOCK TURN OVER RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Sales * 100/ Closing Stock "
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If ClosingStock <> 0 Then
                ' Uses closing stock only, not the average; for example sales 100000 over closing
                ' stock 60000 gives about 166.67 %.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((sales * 100) / ClosingStock), DCSApp.GBizAmt) & " % "
            End If

            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "ADMINISTATIVE EXP. RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "(Administative Exp. x 100) / Sales"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If sales <> 0 Then
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((AdminstrationExpTotal * 100) / sales), DCSApp.GBizAmt) & " % "
            End If

            .Rows.Add("")
            ' The row added just above is filled here only for a non-zero SellingAndDistribution,
            ' which then adds another row; when skipped, the net profit block below writes into
            ' the row already added.
            If SellingAndDistribution <> 0 Then
                .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
                .Item("RatioName", .Rows.Count - 1).Value = "SELLING & DISTRIBUTION RATIO"
                .Item("Formula", .Rows.Count - 1).Value = "(SellingAndDistribution  x 100) / Sales"
                .Item("Values", .Rows.Count - 1).Value = ""
                .Item("Analysis", .Rows.Count - 1).Value = "   "
                If sales <> 0 Then
                    .Item("Analysis", .Rows.Count - 1).Value = Format$(((SellingAndDistribution * 100) / sales), DCSApp.GBizAmt) & " % "
                End If
                .Rows.Add("")
            End If

            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "NET PROFIT RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "(Net Profit x 100) / Sales"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If sales <> 0 Then
                ' Net profit comes straight from ProfitAndLossAccount and is shown as a percentage
                ' of absolute sales.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((NetProfit * 100) / sales), DCSApp.GBizAmt) & " % "
            End If


            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "FIXED ASSETS TURNOVER RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Sales / Fixed Asset  "
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If FixedAssetTotal <> 0 Then
                ' A plain multiple with no percent sign; for example sales 100000 over fixed
                ' assets 50000 gives 2.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((sales / FixedAssetTotal)), DCSApp.GBizAmt) & " "
            End If

            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "CURRENT RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Current Assets  / Current Liabilities"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If CurrentLiabilityTotal <> 0 Then
                ' Example: current assets 120000 over current liabilities 40000 gives 3.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((CurrentAssetTotal / CurrentLiabilityTotal)), DCSApp.GBizAmt) & "  "
            End If

            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "LIQUIDITY RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Liquid Assets   / Current Liabilities"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If CurrentLiabilityTotal <> 0 Then
                ' Uses the quick asset figure; for example 60000 over 40000 gives 1.5.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((QuickAsset / CurrentLiabilityTotal)), DCSApp.GBizAmt) & " "
            End If


            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "FIXED ASSETS RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Fixed Assets / Sales"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If sales <> 0 Then
                ' The inverse of the fixed assets turnover row: fixed assets divided by sales.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((FixedAssetTotal / sales)), DCSApp.GBizAmt) & "  "
            End If


            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "ACID TEST RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Quick Assets  / Current Liabilities"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If CurrentLiabilityTotal <> 0 Then
                ' Same figures as the liquidity row, so both show the same value.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((QuickAsset / CurrentLiabilityTotal)), DCSApp.GBizAmt) & "  "
            End If


            .Rows.Add("")
            .Item("SLNo", .Rows.Count - 1).Value = .Rows.Count - 1
            .Item("RatioName", .Rows.Count - 1).Value = "INVENTORY TURN OVER RATIO"
            .Item("Formula", .Rows.Count - 1).Value = "Cost Of Goods Sold  / Average Stock Value"
            .Item("Values", .Rows.Count - 1).Value = ""
            .Item("Analysis", .Rows.Count - 1).Value = "   "
            If AverageStockValue <> 0 Then
                ' COGS is made positive before dividing; for example 75000 over an average stock
                ' of 50000 gives 1.5.
                .Item("Analysis", .Rows.Count - 1).Value = Format$(((Math.Abs(COGS) / AverageStockValue)), DCSApp.GBizAmt) & "  "
            End If

        End With
        ' Ends the normal path so the error handler below runs only when an error occurs.
        Exit Sub
ErrFillRoutez:
        ' Shows the error text, clears it and continues with the statement after the one that
        ' failed.
        MsgBox(Err.Description, vbExclamation)
        Err.Clear()
        Resume Next
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so this declaration alone does not connect it to any control event.
    ''' </summary>
    Private Sub CHKNEWWINDOW_CheckedChanged(sender As System.Object, e As System.EventArgs)
    End Sub
End Class
