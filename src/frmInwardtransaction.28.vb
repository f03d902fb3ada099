' Routes the Save button click to the asynchronous transaction save, passing False.
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    Private Async Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Await SaveThisTransaction(False)
    End Sub

End Class
