' Works out the net amount of the item being entered from quantity, rate, rate discount, item
' discount and tax. Intermediate values go into form-level fields, the net is shown in
' txtNetAmount, and CALCTOTAL then refreshes the totals.
Imports System.Data.SqlClient


Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    Sub calcItemAmount()
        Try
            If dgvItemMaster.Rows.Count < 7 Then Exit Sub
            dgvItemMaster.ColumnCount = 2

            ' The tax percent comes from row index 7 only when the grid has more than eight rows;
            ' otherwise the earlier dblTaxPer is kept.
            If dgvItemMaster.Rows.Count > 8 Then dblTaxPer = Val(dgvItemMaster(1, 7).Value)
            dblItemDiscper = Val(txtItemDiscPer.Text)
            dblQty = Val(TXTqTY.Text)
            DblRate = Val(txtRate.Text)

            dblGrossValue = Val(TXTqTY.Text) * Val(txtRate.Text)
            DblRateAfterRDiscount = DblRate - Val(DblRate) * Val(txtRateDiscPer.Text) / 100
            dblGrossValueAfterRateDiscount = dblGrossValueExclusive

            ' A flag of 1 means the rate includes tax, so GetRateExclusive strips the tax before
            ' the gross is computed.
            If Val(dgvItemMaster(1, 8).Value) = 1 Then
                DblRateExclusive = mdlMain.GetRateExclusive(DblRateAfterRDiscount, dblTaxPer, 0, 0, 0, 0)
            Else
                DblRateExclusive = (DblRateAfterRDiscount)
            End If

            dblGrossValueExclusive = DblRateExclusive * dblQty
            ' A percent discount wins over an amount discount, e.g. gross 1000 at 10% gives 900.
            If dblItemDiscper > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - dblGrossValueExclusive * dblItemDiscper / 100 'Taxable value=Gross-item discount
            ElseIf Val(txtItemDiscAmount.Text) > 0 Then
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive - CDbl(txtItemDiscAmount.Text)

            Else
                dbltaxableValueAfterItemDiscount = dblGrossValueExclusive
            End If


            ' For example, 900 taxable at 5% gives 45 tax and a net of 945.
            dbltaxAmount = dbltaxableValueAfterItemDiscount * dblTaxPer / 100
            dblInetamount = dbltaxAmount + dbltaxableValueAfterItemDiscount
            txtNetAmount.Text = mdlMain.FormatAmt(dblInetamount, "")

            Call CALCTOTAL()
        Catch ex As Exception
            ' Any error is shown to the user, and CALCTOTAL is skipped.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
