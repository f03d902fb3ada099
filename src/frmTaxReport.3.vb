' On a settings grid cell click, rebuilds the cost-centre SQL filter from the checked list items,
' then refreshes vouchers using the clicked cell's trimmed text.
Imports Tulpep.NotificationWindow
Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

#Region "SQLConnection"

    Private Sub dgvSettings_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSettings.CellContentClick
        Dim ccstrItems As String = LstCostCentre.GetCheckedItemdata()
        If ccstrItems <> "" Then
            ' If the checked data were 3,7, this gives "and CCID in(3,7)".
            mstrCCIDsql = "and CCID in(" + ccstrItems + ")"
            strcostCentrestring = "CostCentre: " + LstCostCentre.GetCheckedItemString()
        Else
            mstrCCIDsql = ""

        End If

        Try
            ' The filter is already updated before this early exit.
            If dgvSettings.Enabled = False Then
                Exit Sub
            End If
            RefreshAccountingVoucher(Trim(dgvSettings.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString))
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
