' Copies the rows and columns of a caller's grid into this form's own grid, then makes every
' column visible and sizes it to the displayed cells. The CSV button exports this form's grid.
Imports DCSCustomControls
Imports InventoryBiz.sqlControl

Public Class frmGrid
    Sub showgrid(mydgv As DataGridView)

        With mydgv
            With dgv

                ' Clone copies a row's layout but not its values, so each cell value is copied
                ' across by column index. The new-row placeholder is skipped.
                Dim rowList As New List(Of DataGridViewRow)
                For Each row As DataGridViewRow In mydgv.Rows
                    If row.IsNewRow Then Continue For
                    Dim item As DataGridViewRow = row.Clone()

                    For Each cel As DataGridViewCell In row.Cells
                        item.Cells(cel.ColumnIndex).Value = cel.Value
                    Next
                    rowList.Add(item)
                Next row

                ' The columns are replaced with clones of the source columns before the rows are
                ' added, so that each cloned row's cells line up with the new columns.
                .Columns.Clear()
                For Each col As DataGridViewColumn In CType(mydgv, DataGridView).Columns
                    .Columns.Add(col.Clone)
                Next col
                .Rows.AddRange(rowList.ToArray())
                ' The fixed width of 200 is only a starting point, because AutoResizeColumns then
                ' resizes the columns to the displayed cells.
                For Each cn In dgv.Columns
                    cn.visible = True
                    cn.width = 200
                Next

            End With
        End With
dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    Private Sub frmGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ws As New WindowStyles
        ws.changewindowColor(Me, TableLayoutPanelDCS1)

    End Sub

    Private Sub btnCSV_Click(sender As Object, e As EventArgs) Handles btnCSV.Click
        exportGridToCSV(dgv, "Voucher detail grid", "", "", "")
    End Sub
End Class
