' Estimates profitability for the rows of the transaction item grid and handles the party search
' box on the same form. Each profit routine walks the filled grid rows and looks up the latest
' weighted average cost for the row's batch on or before the voucher date. When no such cost
' exists it falls back to rates already in the grid. It writes cost, sales and profit back into
' each row, then shows summed totals in a notification. The load handler places the form inside
' the MDI parent before hiding panels, and key presses in the party box fill the party, open a
' ledger subwindow or open the party's customer record.
Imports BarcodeFree.BarcodeTools
Imports MessagingToolkit.Barcode


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

#Region "Form events"

    ''' <summary>
    ''' Builds tax-inclusive and tax-exclusive totals side by side. The inclusive cost comes from
    ''' grid column 11, while the exclusive cost comes from the unit-scaled average rate.
    ''' </summary>
    Private Sub CalcProfit()
        Try
            Dim saleTtl, CostTtl, WAvgP, WPExcl As Double
            Dim WPtotal As Double
            Dim qty1, free As Double
            Dim WAvgPtotal As Double
            Dim WAvgPtotalExcl As Double
            Dim ToDisplay As String
            With DGVItem
                ' The loop stops at Rows.Count - 2, so the last grid row is never processed.
                For l = 0 To .Rows.Count - 2
                    ' Rows with no value in column 3, which holds the batch key, are skipped
                    ' entirely and add nothing to any total.
                    If DGVItem.Item(3, l).Value IsNot Nothing Then
                        Dim batchunique = DGVItem.Item(3, l).Value.ToString
                        Dim WP As Double = 0
                        Dim SalesIncl As Double = 0
                        Dim SalesExcl As Double = 0
                        Dim Salerateinclusive As Double = 0
                        Dim sqlC As New sqlControl
                        ' Quotes in the batch key are doubled before it is embedded in the SQL
                        ' text. The ordering by vchdate descending makes the first returned row
                        ' the most recent average on or before the voucher date.
                        sqlC.Open("select WACrateTaxInclusive,WACrate from tblStockAvgPerday where WACrate>0 and vchdate < = '" + Format(dtpVchDate.Value, "dd/MMM/yyyy") + "' and batchunique =(select top 1 m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" + batchunique.Replace("'", "''") + "' or m.Unit2Batchunique ='" + batchunique.Replace("'", "''") + "' or m.Unit3BatchUnique = '" + batchunique.Replace("'", "''") + "' )  and Itemid = " & Val(DGVItem.Item(cItemID, l).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")

                        If Not sqlC.eof Then

                            .Item("CostRate", l).Value = Format(Val(sqlC.Item("WACrateTaxInclusive")), DCSApp.GBizAmt)
                            WAvgP = Format(Val(sqlC.Item("WACrate")), DCSApp.GBizAmt)
                            ' The Tag on column 5 selects the sale unit. Tag 1 scales the base
                            ' rate by one conversion factor and Tag 2 by two factors; any other
                            ' Tag uses the rate unchanged.
                            If DGVItem.Item(5, l).Tag = 1 Then
                                Dim unit2con As Double = GetTableValue("tblitemstock", "Unit2Conv", " where Unitid = 1 " + " and " + " (batchunique ='" + batchunique.Replace("'", "''") + "' or Unit2Batchunique ='" + batchunique.Replace("'", "''") + "' or Unit3BatchUnique = '" + batchunique.Replace("'", "''") + "' )  and Itemid = " & Val(DGVItem.Item(cItemID, l).Value.ToString).ToString)

                                ' Example: a WACrate of 2 with a Unit2Conv of 12 gives a per-unit
                                ' exclusive cost of 24.
                                WPExcl = Format(Val(sqlC.Item("WACrate")) * Val(unit2con), DCSApp.GBizAmt)

                            ElseIf DGVItem.Item(5, l).Tag = 2 Then
                                Dim unit3con As Double = GetTableValue("tblitemstock", "Unit3Conv", " where Unitid = 1" & " " + " and" + " (batchunique ='" + batchunique.Replace("'", "''") + "' or Unit2Batchunique ='" + batchunique.Replace("'", "''") + "' or Unit3BatchUnique = '" + batchunique.Replace("'", "''") + "' )  and Itemid = " & Val(DGVItem.Item(cItemID, l).Value.ToString).ToString)
                                Dim unit2con As Double = GetTableValue("tblitemstock", "Unit3Conv", " where Unitid = 2" & " " + " and" + " (batchunique ='" + batchunique.Replace("'", "''") + "' or Unit2Batchunique ='" + batchunique.Replace("'", "''") + "' or Unit3BatchUnique = '" + batchunique.Replace("'", "''") + "' )  and Itemid = " & Val(DGVItem.Item(cItemID, l).Value.ToString).ToString)

                                ' Multiplies the base rate by both factors. For example, a rate of
                                ' 1.5 with factors of 10 and 6 gives 90.
                                WPExcl = Format(Val(sqlC.Item("WACrate")) * Val(unit3con) * Val(unit2con), DCSApp.GBizAmt)

                            Else
                                WPExcl = Format(Val(sqlC.Item("WACrate")), DCSApp.GBizAmt)

                            End If

                        Else
                            ' With no stored average, CostRate is taken from column 11 and the
                            ' exclusive rate from column 9.
                            .Item("CostRate", l).Value = Format(Val(DGVItem.Item(11, l).Value.ToString), DCSApp.GBizAmt)
                            WPExcl = Format(Val(DGVItem.Item(9, l).Value.ToString), DCSApp.GBizAmt)

                        End If
                        ' CostValue is column 11 times the sum of columns 7 and 8, not the
                        ' CostRate just written. Example: a rate of 50 with 3 plus 1 gives 200.
                        .Item("CostValue", l).Value = Format(Val(.Item(11, l).Value) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        ' The exclusive cost for the row uses the same quantity sum as CostValue.
                        WP = Format(WPExcl * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)

                        ' Dividing by the quantity sum and multiplying by it again returns column
                        ' 18 plus the non-taxable amount when the sum is non-zero. A zero sum
                        ' makes the Double arithmetic produce NaN rather than raise an error.
                        .Item("SalesValue", l).Value = Format((Val(.Item(18, l).Value) + Val(.Item(cNonTaxable, l).Value)) / (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        Salerateinclusive = Val(.Item(cRateinclusive, l).Value)
                        ' Only rows flagged 1 in cRateinclusive set SalesExcl. For other rows it
                        ' stays at the 0 set at the start of this iteration, so they add nothing
                        ' to the exclusive sales total.
                        If Salerateinclusive = 1 Then
                            ' The inclusive figure also adds column 20 to the taxable and
                            ' non-taxable amounts.
                            SalesIncl = Format((Val(.Item(18, l).Value) + Val(.Item(20, l).Value) + Val(.Item(cNonTaxable, l).Value)) / (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                            SalesExcl = Format((Val(.Item(18, l).Value) + Val(.Item(cNonTaxable, l).Value)) / (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        Else
                            SalesIncl = Format((Val(.Item(18, l).Value) + Val(.Item(20, l).Value) + Val(.Item(cNonTaxable, l).Value)) / (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        End If

                        .Item("ProfitAmt", l).Value = Format(Val(.Item("SalesValue", l).Value) - Val(.Item("CostValue", l).Value), DCSApp.GBizAmt)
                        ' Profit percent is measured against cost, so a zero CostValue gives an
                        ' infinite or NaN percentage instead of an exception.
                        .Item("ProfitPer", l).Value = Format(Val((Val(.Item("ProfitAmt", l).Value) / Val(.Item("CostValue", l).Value)) * 100), DCSApp.GBizAmt)
                        ' saleTtl is accumulated here but is not part of this routine's displayed
                        ' summary.
                        saleTtl = saleTtl + Val(.Item("SalesValue", l).Value)
                        WAvgPtotal = SalesIncl + WAvgPtotal
                        WAvgPtotalExcl = SalesExcl + WAvgPtotalExcl
                        CostTtl = CostTtl + Val(.Item("CostValue", l).Value)
                        WPtotal = WPtotal + WP
                    End If

                Next
            End With


            ' Inclusive profit subtracts the summed CostValue from the inclusive sales. Exclusive
            ' profit subtracts the summed unit-scaled cost from the exclusive sales, and the
            ' percentage uses the inclusive figures only.
            ToDisplay = "SalesValue(Incl) : " & (Format(Val(WAvgPtotal), DCSApp.GBizAmt)) & " SalesValue(Excl) : " & (Format(Val(WAvgPtotalExcl), DCSApp.GBizAmt)) & vbCrLf & "CostValue(Incl) : " & Format(Val(CostTtl), DCSApp.GBizAmt) & " CostValue(Excl) : " & (Format(Val(WPtotal), DCSApp.GBizAmt)) & vbCrLf & "Profit (Incl)   : " & Format(Val((WAvgPtotal - CostTtl)), DCSApp.GBizAmt) & " Profit(Excl) : " & Format(Val((WAvgPtotalExcl - WPtotal)), DCSApp.GBizAmt) & vbCrLf & "Profit%   : " & Format(Val((WAvgPtotal - CostTtl) * 100 / CostTtl), DCSApp.GBizAmt)

            NotifyIcon("Approximate profitability", ToDisplay, 20000)

        Catch ex As Exception
            ' Any failure abandons the remaining rows. Cells already written for earlier rows keep
            ' their new values.
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Single-total variant of the profit estimate. It uses only the tax-inclusive average as
    ''' CostRate and reports one sales, cost and profit figure without the unit conversion step.
    ''' </summary>
    Private Sub CalcProfit1()
        Try
            Dim saleTtl, CostTtl, qty1, free As Double

            Dim ToDisplay As String
            With DGVItem
                For l = 0 To .Rows.Count - 2
                    If DGVItem.Item(3, l).Value IsNot Nothing Then
                        Dim batchunique = DGVItem.Item(3, l).Value.ToString
                        Dim sqlC As New sqlControl
                        ' Same batch and date lookup as CalcProfit, but it reads only the
                        ' tax-inclusive average.
                        sqlC.Open("select WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" + Format(dtpVchDate.Value, "dd/MMM/yyyy") + "' and batchunique =(select top 1 m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" + batchunique.Replace("'", "''") + "' or m.Unit2Batchunique ='" + batchunique.Replace("'", "''") + "' or m.Unit3BatchUnique = '" + batchunique.Replace("'", "''") + "' )  and Itemid = " & Val(DGVItem.Item(cItemID, l).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")

                        If Not sqlC.eof Then
                            .Item("CostRate", l).Value = Format(Val(sqlC.Item("WACrateTaxInclusive")), DCSApp.GBizAmt)
                        Else
                            .Item("CostRate", l).Value = Format(Val(DGVItem.Item(11, l).Value.ToString), DCSApp.GBizAmt)
                        End If

                        ' As in CalcProfit, CostValue uses column 11 rather than the CostRate
                        ' column, so the looked-up average only shows in CostRate.
                        .Item("CostValue", l).Value = Format(Val(.Item(11, l).Value) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        .Item("SalesValue", l).Value = Format((Val(.Item(18, l).Value) + Val(.Item(cNonTaxable, l).Value)) / (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)) * (Val(.Item(7, l).Value) + Val(.Item(8, l).Value)), DCSApp.GBizAmt)
                        .Item("ProfitAmt", l).Value = Format(Val(.Item("SalesValue", l).Value) - Val(.Item("CostValue", l).Value), DCSApp.GBizAmt)
                        .Item("ProfitPer", l).Value = Format(Val((Val(.Item("ProfitAmt", l).Value) / Val(.Item("CostValue", l).Value)) * 100), DCSApp.GBizAmt)
                        saleTtl = saleTtl + Val(.Item("SalesValue", l).Value)
                        CostTtl = CostTtl + Val(.Item("CostValue", l).Value)
                    End If

                Next
            End With


            ' Example: sales of 1200 and cost of 1000 give a profit of 200 and a Profit% of 20.
            ToDisplay = "SalesValue : " & Format(Val(saleTtl), DCSApp.GBizAmt) & vbCrLf & "CostValue : " & Format(Val(CostTtl), DCSApp.GBizAmt) + vbCrLf + "Profit    : " + Format(Val(saleTtl - CostTtl), DCSApp.GBizAmt) + vbCrLf + "Profit%   : " + Format(Val((saleTtl - CostTtl) / CostTtl * 100), DCSApp.GBizAmt)

            NotifyIcon("Approximate profitability", ToDisplay, 20000)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub frmtransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Resets ForceClose each time the form loads.
            mytrans.ForceClose = False

            ' Centres the form horizontally in the parent's client area. For example, a width of
            ' 1200 with a form width of 800 gives an x of 200.
            Dim x As Single = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            ' The vertical position is centred and then lifted 30 pixels.
            Dim y As Single = (frmMDIParent.ClientSize.Height - Me.Height) / 2 - 30
            Me.SetBounds(x, y, Me.Width, Me.Height)

            Me.MdiParent = frmMDIParent
            Me.Icon = frmMDIParent.Icon
            Dim wnd As New WindowStyles
            wnd.GridDefaultsStyle2(DGVBillSearch)
            Dim lang As New mylanguage
            ' A language failure is reported but does not stop loading, so hideallpanels still
            ' runs.
            Try
                lang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation)
            End Try
            hideallpanels()
        Catch ex As Exception
            MsgBox(ex.Message + " Form Load ", MsgBoxStyle.Exclamation)
        End Try
    End Sub




#End Region





    Private Sub txtpartySearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.GotFocus
        textboxgotfocus(txtpartySearch)
    End Sub
    Public Sub txtpartySearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpartySearch.KeyDown
        Dim ledgertypepassed As String
        Try
            ' On Enter, a successful FillParty moves to the item search box. Otherwise focus goes
            ' to the mobile number box only when it is both enabled and visible.
            If e.KeyCode = Keys.Enter Then
                If FillParty(txtpartySearch.Text.ToString, "") = True Then
                    txtSearch.Focus()
                Else
                    If txtMobileNo.Enabled = True And txtMobileNo.Visible = True Then
                        ' Focus errors are swallowed so a failed focus change does not interrupt
                        ' the key handling.
                        Try
                            txtMobileNo.Focus()
                        Catch ex As Exception
                        End Try
                    Else
                        Try

                            txtSearch.Focus()
                        Catch ex As Exception

                        End Try
                    End If
                End If
            ElseIf e.KeyCode = Keys.F12 Then
                ' The ledger subwindow is shown first and then configured with this form, the
                ' search box and the cost centre.
                frmsubWindowLedger.Show()
                Dim debitgroup As String
                With frmsubWindowLedger
                    .txtSearch.Text = ""
                    .MdiParent = frmMDIParent
                    Dim _PayType As Integer = Val(txtpartyName.Tag)
                    .CONTROLPASSED = txtpartySearch
                    .formpassed = Me
                    If DCSApp.BlnCostCentre = True Then
                        ' The cost centre id comes from the combo's selected item only when cost
                        ' centres are enabled; otherwise 0 is passed.
                        .PassedCCID = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
                    Else
                        .PassedCCID = 0
                    End If

                End With

                ' Voucher types 1, 3, 5 and 14 list customers, and types 2, 4, 6, 15 and 90 list
                ' suppliers. Any other type leaves ledgertypepassed unset.
                Select Case MParentVchTypeID.ToString
                    Case "1", "3", "5", "14"
                        ledgertypepassed = "CUSTOMER"
                    Case "2", "4", "6", "15", "90"
                        ledgertypepassed = "SUPPLIER"

                End Select
                ' The debit group ids from mytrans are passed to SetFormType along with the ledger
                ' type.
                debitgroup = mytrans.DebitGroupIDs
                frmsubWindowLedger.SetFormType("", ledgertypepassed, 0, debitgroup)
                frmsubWindowLedger.Focus()
                frmsubWindowLedger.txtSearch.Focus()
            ElseIf e.KeyCode = Keys.F3 Then

            ElseIf e.KeyCode = Keys.F4 And Val(txtpartyName.Tag) > 0 Then
                Try
                    Dim _vchtype As String = "Customer"
                    Dim _Update As Boolean = True
                    ' The party id is passed to LoadForm as the record to open, with _Update set
                    ' to True.
                    Dim _dbid As Long = Val(txtpartyName.Tag)
                    Dim _Userspecific As Boolean = False
                    Dim _Userid As Long = 0
                    Dim _GroupId As Long = 0

                    Dim _FormMDI As Boolean = False
                    Dim _FormOwner As Form = Nothing
                    Dim _AddChild As Boolean = False
                    Dim msg As String = ""
                    ' A False result from LoadForm shows a message. An exception inside this block
                    ' is swallowed without any message.
                    If LoadForm(_vchtype, _Update, _dbid, _Userspecific, _Userid, _GroupId, _FormMDI, _AddChild, _FormOwner, False, Nothing, msg, Nothing, Nothing, "", 0, "") = False Then
                        MsgBox("Could not open window")
                        Return
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub txtpartySearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.LostFocus
        textboxlostfocus(txtpartySearch)
    End Sub

    Private Sub txtpartySearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpartySearch.MouseHover
        ' The tooltip is set again on every hover.
        Me.ToolTip1.SetToolTip(txtpartySearch, "Search on PartyCode,MobileNo,Tax RegnNo Press Down arrow to load party , click F12 to search party using Subwindow")

    End Sub

    Private Sub txtpartySearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpartySearch.TextChanged
        Try

            ' Emptying the search box clears the party's GST number, name, mobile number, address
            ' and email. txtpartyName.Tag is left with its current value.
            If txtpartySearch.Text.Length = 0 Then
                txtGSTNo.Text = ""
                txtpartyName.Text = ""
                txtMobileNo.Text = ""
                txtpartyAddress.Text = ""
                txtEmail.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
