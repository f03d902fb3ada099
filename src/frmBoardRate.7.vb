' Saves settings when the button is clicked and then hides the advanced panel, showing any failure
' as a warning message instead.
Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form

    Private Async Sub btnSaveSetting_Click(sender As Object, e As EventArgs) Handles btnSaveSetting.Click
        Try
            Await Save()
            ' Skipped when Save throws, so the advanced panel stays open after a failed save.
            tlpAdvanced.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
