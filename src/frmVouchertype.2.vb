' Closes the voucher-type form from its close button, asking for confirmation first only when the
' type box holds non-blank text.
Imports System.Drawing.Color
Imports BarcodeFree
Imports InventoryBiz.ConVertor

Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Try
            ' Whitespace-only text counts as empty, so the form closes without a prompt.
            If Trim(txtVchType.Text.ToString()) <> "" Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors show as a warning rather than propagating.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
