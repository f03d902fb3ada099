' Keeps the box, unit and packet price fields of a batch pricing form consistent while the user
' edits them, and opens the batch window from the search grid or the batch button. Every change
' handler first checks that its own control is the active control, so text that the calculations
' write into other fields does not start another calculation. Unit fields go to calculateRate,
' packet fields to calculatePacketRate, and box fields to calculateBoxRate. calculateBoxRate works
' out the box cost and tax-inclusive rate from the box purchase rate, the tax mode and the
' inclusive-purchase flag, then fills the five box sales rates and MRP from the basis picked in
' cmbBoxPriceliSt. Other handlers copy unit prices into packet fields scaled by the conversion,
' and move to the next tab page when Enter is pressed.
#Region "Imports"

Imports System
Imports System.Data.SqlClient
Imports InventoryBiz.clsItemBatch
Imports InventoryBiz.clsBarcodePrinting
Imports InventoryBiz.clsBarcode
Imports Tulpep.NotificationWindow

#End Region

Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

#Region "Rate Calculation"
    ''' <summary>
    ''' Runs in two phases. The first phase derives lngPRate (tax-inclusive) and lngCRate
    ''' (tax-exclusive) from txtBoxPrate and silently ignores errors. The second phase applies the
    ''' chosen price basis and the percentages, writes the cost rate again, and reports errors in a
    ''' message box.
    ''' </summary>
    Private Sub calculateBoxRate()

        ' Despite the prefix these are Doubles. They stay 0 when the tax mode is not 0, 1 or 2,
        ' and those zeros then feed the sales-rate case below.
        Dim lngPRate As Double = 0, lngCRate As Double = 0, lngTaxPer As Double = 0

        ' Mode 1 takes VATper and mode 2 takes IGSTTaxPer. Any other mode leaves the tax
        ' percentage at 0.
        If mdlMain.DCSApp.IntTaxmodeNONEVATGST = 1 Then
            lngTaxPer = VATper
        ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 2 Then
            lngTaxPer = IGSTTaxPer
        End If

        ' Any exception in this block is swallowed, so bad input can leave txtTaxInclusiveRate and
        ' txtBoxCrate holding their earlier text.
        Try

            If mdlMain.DCSApp.IntTaxmodeNONEVATGST = 0 Then
                lngPRate = Val(txtBoxPrate.Text)
                lngCRate = Val(txtBoxPrate.Text)
            ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 2 Or mdlMain.DCSApp.IntTaxmodeNONEVATGST = 1 Then
                ' When purchase rates already include tax, the entered rate is the inclusive rate
                ' and the cost is backed out with GetRateExclusive. Otherwise tax is added: rate
                ' 100 at 18% gives inclusive 118 and cost 100.
                If blnRateInclusivePurchase Then
                    ' Format rounds to the GBizAmt pattern and returns a string, which is
                    ' converted back to Double when it is stored in lngCRate.
                    lngCRate = Format(Val(GetRateExclusive(Val(txtBoxPrate.Text), lngTaxPer, 0, 0, 0, 0)), mdlMain.DCSApp.GBizAmt)
                    lngPRate = Val(txtBoxPrate.Text)
                Else
                    lngCRate = Val(txtBoxPrate.Text)
                    lngPRate = Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * lngTaxPer / 100)
                End If
            End If
            ' Setting txtBoxCrate here raises its TextChanged event, but that handler exits
            ' because txtBoxCrate is not the active control.
            txtTaxInclusiveRate.Text = Format(lngPRate, mdlMain.DCSApp.GBizAmt)
            txtBoxCrate.Text = Format(lngCRate, mdlMain.DCSApp.GBizAmt)
        Catch ex As Exception
        End Try
        Try
            ' The selected basis decides which figure the percentages apply to. Only indexes 0 to
            ' 3 are handled; any other index leaves the sales rates and MRP untouched.
            Select Case cmbBoxPriceliSt.SelectedIndex
                Case 0 'Purchase Rate
                    ' The percentage is a markup on the raw entered purchase rate, not on the
                    ' tax-inclusive rate. For example, purchase 200 with 10% gives 220.00.
                    txtBoxSrate1.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxSrate1Per.Text)) / 100, "#0.00")
                    txtBoxSrate2.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxSrate2Per.Text)) / 100, "#0.00")
                    txtBoxSrate3.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxSrate3Per.Text)) / 100, "#0.00")
                    txtBoxSrate4.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxSrate4Per.Text)) / 100, "#0.00")
                    txtBoxSrate5.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxSrate5Per.Text)) / 100, "#0.00")
                    ' A zero MRP percentage keeps whatever MRP the user typed instead of resetting
                    ' it to the base rate.
                    If Val(txtBoxMRPPer.Text) <> 0 Then
                        txtBoxMRP.Text = Format(Val(txtBoxPrate.Text) + (Val(txtBoxPrate.Text) * Val(txtBoxMRPPer.Text)) / 100, "#0.00")
                    End If
                Case 3 'Cost Rate
                    ' Reads the cost rate text written in the first phase, so in the tax-inclusive
                    ' modes the markup applies to the tax-exclusive figure.
                    txtBoxSrate1.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxSrate1Per.Text)) / 100, "#0.00")
                    txtBoxSrate2.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxSrate2Per.Text)) / 100, "#0.00")
                    txtBoxSrate3.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxSrate3Per.Text)) / 100, "#0.00")
                    txtBoxSrate4.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxSrate4Per.Text)) / 100, "#0.00")
                    txtBoxSrate5.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxSrate5Per.Text)) / 100, "#0.00")
                    If Val(txtBoxMRPPer.Text) <> 0 Then
                        txtBoxMRP.Text = Format(Val(txtBoxCrate.Text) + (Val(txtBoxCrate.Text) * Val(txtBoxMRPPer.Text)) / 100, "#0.00")
                    End If
                Case 2 'MRP
                    ' With MRP as the basis, the percentages are discounts rather than markups.
                    ' MRP 500 with 10% gives 450.00.
                    txtBoxSrate1.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxSrate1Per.Text)) / 100, "#0.00")
                    txtBoxSrate2.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxSrate2Per.Text)) / 100, "#0.00")
                    txtBoxSrate3.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxSrate3Per.Text)) / 100, "#0.00")
                    txtBoxSrate4.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxSrate4Per.Text)) / 100, "#0.00")
                    txtBoxSrate5.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxSrate5Per.Text)) / 100, "#0.00")
                    ' The sales rates above read MRP before it is overwritten here with its own
                    ' discounted value.
                    If Val(txtBoxMRPPer.Text) <> 0 Then
                        txtBoxMRP.Text = Format(Val(txtBoxMRP.Text) - (Val(txtBoxMRP.Text) * Val(txtBoxMRPPer.Text)) / 100, "#0.00")
                    End If
                Case 1  'Sales Rate
                    ' Markup is on the tax-inclusive rate from the first phase. A rate is only
                    ' rewritten when its percentage is positive, so zero keeps a manually entered
                    ' sales rate.
                    If Val(txtBoxSrate1Per.Text) > 0 Then
                        txtBoxSrate1.Text = Format(Val(lngPRate) + (Val(lngPRate) * Val(txtBoxSrate1Per.Text)) / 100, "#0.00")
                    End If
                    If Val(txtBoxSrate2Per.Text) > 0 Then
                        txtBoxSrate2.Text = Format(Val(lngPRate) + (Val(lngPRate) * Val(txtBoxSrate2Per.Text)) / 100, "#0.00")
                    End If
                    If Val(txtBoxSrate3Per.Text) > 0 Then
                        txtBoxSrate3.Text = Format(Val(lngPRate) + (Val(lngPRate) * Val(txtBoxSrate3Per.Text)) / 100, "#0.00")
                    End If
                    If Val(txtBoxSrate4Per.Text) > 0 Then
                        txtBoxSrate4.Text = Format(Val(lngPRate) + (Val(lngPRate) * Val(txtBoxSrate4Per.Text)) / 100, "#0.00")
                    End If
                    If Val(txtBoxSrate5Per.Text) > 0 Then
                        txtBoxSrate5.Text = Format(Val(lngPRate) + (Val(lngPRate) * Val(txtBoxSrate5Per.Text)) / 100, "#0.00")
                    End If
            End Select
            ' Repeats the cost-rate rules of the first phase after the basis calculation. In mode
            ' 0, or when purchase rates are exclusive, the purchase text is copied without
            ' formatting.
            If mdlMain.DCSApp.IntTaxmodeNONEVATGST = 0 Then
                txtBoxCrate.Text = txtBoxPrate.Text
            ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 1 Then
                If blnRateInclusivePurchase Then
                    txtBoxCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtBoxPrate.Text), VATper, 0, 0, 0, 0)), mdlMain.DCSApp.GBizAmt)
                Else
                    txtBoxCrate.Text = txtBoxPrate.Text
                End If
            ElseIf mdlMain.DCSApp.IntTaxmodeNONEVATGST = 2 Then
                If blnRateInclusivePurchase Then
                    txtBoxCrate.Text = Format(Val(mdlMain.GetRateExclusive(Val(txtBoxPrate.Text), IGSTTaxPer, 0, 0, 0, 0)), mdlMain.DCSApp.GBizAmt)
                Else
                    txtBoxCrate.Text = txtBoxPrate.Text
                End If
            End If
        Catch ex As Exception
            ' Unlike the first phase, failures here are shown to the user with the product name as
            ' the caption.
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region


#Region "Actual Price Textbox Events"
    ''' <summary>
    ''' All unit-price handlers in this region share one pattern. They recalculate only when the
    ''' user is editing that control, and On Error Resume Next stops an exception from escaping the
    ''' event.
    ''' </summary>
    Private Sub txtPrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrate.TextChanged
        On Error Resume Next

        ' Comparing names of the active control skips the recalculation when calculateRate itself
        ' sets this text.
        If Me.ActiveControl.Name <> txtPrate.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub txtCrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrate.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtCrate.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub cmbPrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPrate.SelectedIndexChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> cmbPrate.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub txtSRatePer2_TextChanged(sender As Object, e As EventArgs) Handles txtSRatePer2.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtSRatePer2.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub txtSRatePer3_TextChanged(sender As Object, e As EventArgs) Handles txtSRatePer3.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtSRatePer3.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub txtSRatePer4_TextChanged(sender As Object, e As EventArgs) Handles txtSRatePer4.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtSRatePer4.Name Then Exit Sub

        calculateRate()
    End Sub

    ''' <summary>
    ''' Enter without Shift on the last unit percentage moves to the second tab page if it exists.
    ''' DoEvents lets the tab switch be processed before the handler returns.
    ''' </summary>
    Private Sub txtSRatePer5_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSRatePer5.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter And Not e.Shift Then
            If TabControl1.TabPages.Count >= 2 Then
                TabControl1.SelectedTab = mTabpage2
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
    End Sub

    Private Sub txtSRatePer5_TextChanged(sender As Object, e As EventArgs) Handles txtSRatePer5.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtSRatePer5.Name Then Exit Sub

        calculateRate()
    End Sub

    Private Sub txtMRPPer_TextChanged(sender As Object, e As EventArgs) Handles txtMRPPer.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtMRPPer.Name Then Exit Sub

        calculateRate()
    End Sub
#End Region

#Region "SearchGrid Events"
    ''' <summary>
    ''' A row with no value in its second cell loads the window in the False mode with the item from
    ''' lblItemName.Tag. Otherwise it loads in the True mode with the row's ItemStockGroupID and the
    ''' item code tag.
    ''' </summary>
    Private Sub DGVsearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVsearch.CellDoubleClick
        Try
            If DGVsearch.CurrentRow.Cells(1).Value = Nothing Then
                Loadwindow(False, Val(lblItemName.Tag), 0)
            Else
                Loadwindow(True, Val(DGVsearch.CurrentRow.Cells("ItemStockGroupID").Value.ToString), Val(lblItemCode.Tag))

                ' Loadwindow may change the grid, so only the double-clicked row is selected again
                ' afterwards.
                DGVsearch.ClearSelection()
                DGVsearch.Rows(e.RowIndex).Selected = True
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Button Events"

    Private Sub btnBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatch.Click
        ' Checks the update permission in edit mode and the new-entry permission otherwise. On
        ' denial the handler returns before touching the cursor or loading anything.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "ItemMaster", False, "") = False Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Passes 0 as the second argument with the current item from lblItemName.Tag, then
            ' puts focus on the batch code for typing.
            Loadwindow(False, 0, Val(lblItemName.Tag))
            txtBatchCode.Focus()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
#End Region

#Region "Packet Rate Calculation"
    ''' <summary>
    ''' Packet purchase and cost edits recalculate packet prices only when typed by the user, using
    ''' the same active-control guard.
    ''' </summary>
    Private Sub txtPacketPrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPacketPrate.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketPrate.Name Then Exit Sub

        calculatePacketRate()
    End Sub

    Private Sub txtPacketCrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPacketCrate.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketCrate.Name Then Exit Sub

        calculatePacketRate()
    End Sub
#End Region

#Region "BoxPrice Textbox Events"
    ''' <summary>
    ''' Box rate and percentage handlers all route to calculateBoxRate. The guard stops the fields
    ''' that calculateBoxRate fills, such as txtBoxCrate, from calling it again.
    ''' </summary>
    Private Sub txtBoxPrate_TextChanged(sender As Object, e As EventArgs) Handles txtBoxPrate.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxPrate.Name Then Exit Sub

        calculateBoxRate()
    End Sub

    Private Sub txtBoxCrate_TextChanged(sender As Object, e As EventArgs) Handles txtBoxCrate.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxCrate.Name Then Exit Sub

        calculateBoxRate()
    End Sub

    ''' <summary>
    ''' A change of the packet price basis recomputes packet rates only when the combo box itself
    ''' has focus.
    ''' </summary>
    Private Sub cmbPacketPriceListPer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPacketPriceListPer.SelectedIndexChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> cmbPacketPriceListPer.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    Private Sub txtPacketPer_TextChanged(sender As Object, e As EventArgs) Handles txtPacketPer.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketPer.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    Private Sub txtPacketSrate1Per_TextChanged(sender As Object, e As EventArgs) Handles txtPacketSrate1Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketSrate1Per.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    Private Sub txtPacketSrate2Per_TextChanged(sender As Object, e As EventArgs) Handles txtPacketSrate2Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketSrate2Per.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    Private Sub txtPacketSrate3Per_TextChanged(sender As Object, e As EventArgs) Handles txtPacketSrate3Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketSrate3Per.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    Private Sub txtPacketSrate4Per_TextChanged(sender As Object, e As EventArgs) Handles txtPacketSrate4Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketSrate4Per.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    ''' <summary>
    ''' Enter without Shift on the last packet percentage moves to the third tab page when the tab
    ''' control has at least three pages.
    ''' </summary>
    Private Sub txtPacketSrate5Per_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPacketSrate5Per.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter And Not e.Shift Then
            If TabControl1.TabPages.Count >= 3 Then
                TabControl1.SelectedTab = mTabpage3
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
    End Sub

    Private Sub txtPacketSrate5Per_TextChanged(sender As Object, e As EventArgs) Handles txtPacketSrate5Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtPacketSrate5Per.Name Then Exit Sub
        calculatePacketRate()
    End Sub

    ''' <summary>
    ''' Changing the box price basis reruns the whole box calculation, so the sales rates and MRP
    ''' are rebuilt from the newly chosen basis.
    ''' </summary>
    Private Sub cmbBoxPriceliSt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBoxPriceliSt.SelectedIndexChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> cmbBoxPriceliSt.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    ''' <summary>
    ''' A change to the box MRP percentage takes effect only under the purchase, cost or MRP bases.
    ''' Under the sales-rate basis the MRP is not recalculated.
    ''' </summary>
    Private Sub txtBoxMRPPer_TextChanged(sender As Object, e As EventArgs) Handles txtBoxMRPPer.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxMRPPer.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    Private Sub txtBoxSrate1Per_TextChanged(sender As Object, e As EventArgs) Handles txtBoxSrate1Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxSrate1Per.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    Private Sub txtBoxSrate2Per_TextChanged(sender As Object, e As EventArgs) Handles txtBoxSrate2Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxSrate2Per.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    Private Sub txtBoxSrate3Per_TextChanged(sender As Object, e As EventArgs) Handles txtBoxSrate3Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxSrate3Per.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    Private Sub txtBoxSrate4Per_TextChanged(sender As Object, e As EventArgs) Handles txtBoxSrate4Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxSrate4Per.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    Private Sub txtBoxSrate5Per_TextChanged(sender As Object, e As EventArgs) Handles txtBoxSrate5Per.TextChanged
        On Error Resume Next

        If Me.ActiveControl.Name <> txtBoxSrate5Per.Name Then Exit Sub
        calculateBoxRate()
    End Sub

    ''' <summary>
    ''' Only checking the box does anything. Unchecking leaves the packet fields as they are.
    ''' </summary>
    Private Sub chkAutoCalculate_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoCalculate.CheckedChanged
        On Error Resume Next

        ' Also ignores CheckedChanged raised when the code sets the checkbox, because it is not
        ' the active control then.
        If Me.ActiveControl.Name <> chkAutoCalculate.Name Then Exit Sub

        If chkAutoCalculate.Checked = True Then
            ' Storing Val's Double into an Integer rounds it with banker's rounding, so a
            ' conversion of 2.5 becomes 2 and 3.5 becomes 4.
            Dim ConvRate As Integer = Val(txtPacketConversion.Text)
            ' Each packet price is the unit price times the conversion. With a conversion of 12
            ' and a unit purchase rate of 5.50, the packet purchase rate becomes 66.00.
            txtPacketPrate.Text = Format(ConvRate * Val(txtPrate.Text), "#0.00")
            txtPacketCrate.Text = Format(ConvRate * Val(txtCrate.Text), "#0.00")
            txtPacketMRP.Text = Format(ConvRate * Val(txtMRP.Text), "#0.00")
            txtPacketSrate1.Text = Format(ConvRate * Val(txtSRate1.Text), "#0.00")
            txtPacketSrate2.Text = Format(ConvRate * Val(txtSRate2.Text), "#0.00")
            txtPacketSrate3.Text = Format(ConvRate * Val(txtSRate3.Text), "#0.00")
            txtPacketSrate4.Text = Format(ConvRate * Val(txtSRate4.Text), "#0.00")
            txtPacketSrate5.Text = Format(ConvRate * Val(txtSRate5.Text), "#0.00")

            ' The price basis and the percentages are copied unchanged, not scaled. Their
            ' TextChanged handlers do not recalculate because the checkbox still has focus.
            cmbPacketPriceListPer.Text = cmbPrate.Text
            txtPacketPer.Text = txtMRPPer.Text
            txtPacketSrate1Per.Text = txtSRatePer1.Text
            txtPacketSrate2Per.Text = txtSRatePer2.Text
            txtPacketSrate3Per.Text = txtSRatePer3.Text
            txtPacketSrate4Per.Text = txtSRatePer4.Text
            txtPacketSrate5Per.Text = txtSRatePer5.Text
        End If
    End Sub
#End Region

End Class
