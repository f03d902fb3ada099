' Builds a grid of customer ledgers against manufacturers so a discount percentage can be typed
' for each pair. Load reads the ledger rows first, then appends one column per manufacturer, so
' manufacturer columns come after the ledger columns. Each edited cell is saved to tblCustMnfDisc
' as soon as it validates. Errors during load are swallowed, leaving the part of the grid already
' built.
Imports System.ComponentModel
Public Class frmcustomerMnfDiscount
    Private Sub frmcustomerMnfDiscount_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rows are ledgers with LID above 102 in account group 10. The leading columns are
            ' locked so that only manufacturer columns can be edited.
            loadcontrol(dgv, "Select LID,LedgerCode from tblledger where lid>102 and AccountGroupID=10 Order by LedgerCode", True, False, False, False)
            dgv.Columns(0).ReadOnly = True
            dgv.Columns(1).ReadOnly = True
            dgv.Columns(2).ReadOnly = True


            dgv.Columns(0).Visible = False
            dgv.Columns(1).Visible = False


            Dim cB As sqlControl = New sqlControl

            cB.Open("Select * from tblManufacturer Order by MNfname ")

            While Not cB.eof
                ' Manufacturers with an empty name get no column.
                If cB("MNfname") = "" Then

                Else

                    Dim Col1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
                    Col1.HeaderText = cB("MNfname")
                    Col1.DataPropertyName = cB("mnfID")
                    Col1.HeaderText = cB("MNfname")
                    Col1.Name = cB("MNfname")
                    ' The save handler reads this ID back from the column's tooltip.
                    Col1.Tag = cB("mnfID")
                    Col1.ToolTipText = cB("mnfID")
                    Col1.ReadOnly = False


                    Col1.SortMode = DataGridViewColumnSortMode.NotSortable
                    dgv.Columns.Add(Col1)

                    Dim cCustMnfDisc As sqlControl = New sqlControl
                    ' Only discounts above zero are fetched, and the cursor is rewound before each
                    ' row's LID search.
                    cCustMnfDisc.Open("select * from tblCustMnfDisc where MnfID=" & cB("MnfID") & " and Discper>0")
                    For Each r As DataGridViewRow In dgv.Rows
                        If cCustMnfDisc.RecordCount > 0 Then
                            cCustMnfDisc.MoveFirst()
                            Dim vLID = dgv.Item(2, r.Index).Value.ToString
                            cCustMnfDisc.Find("LID", vLID, True, False, -1)
                        End If
                    Next




                End If

                cB.MoveNext()
            End While
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dgv_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellLeave
        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dgv_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValidated
        Dim crsSave As sqlControl
        crsSave = New sqlControl

        Dim vLID As Long = Val(dgv.Item(1, e.RowIndex).Value)
        ' Columns with no numeric tooltip give 0 here, so edits in them are not saved.
        Dim vMnfID As Long = Val(Me.dgv.Columns(e.ColumnIndex).HeaderCell.ToolTipText)

        ' Val turns non-numeric text into 0, and storing in a Long rounds, so 12.6 becomes 13.
        Dim vDisc As Long = Val(dgv.Item(e.ColumnIndex, e.RowIndex).Value)

        If vMnfID > 0 And vLID > 0 Then

            crsSave.Execute("update tblCustMnfDisc set Discper=" & vDisc & " where LID=" & vLID & " and MNFID=" & vMnfID)
            ' If the update reports no records, no row exists yet for this ledger and
            ' manufacturer, so one is inserted.
            If crsSave.RecordCount = 0 Then

                crsSave.Execute("  INSERT INTO [dbo].[tblCustMnfDisc]            ([LID] ,[MnfID],[DiscPer])        VALUES( " & vLID & "," & vMnfID & "," & vDisc & ")")

            End If
        End If
    End Sub


End Class
