' Clicking Show hides the button and sets a busy cursor while grid runs with an empty string, then
' restores both.
Imports System.Data.SqlClient
Imports InventoryBiz.frmDirectSales
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        Try
            btnShow.Visible = False
            Me.Cursor = Cursors.AppStarting
            grid("")
            Me.Cursor = Cursors.Default
            btnShow.Visible = True
        Catch ex As Exception
            ' The button comes back after a failure so it can be clicked again.
            btnShow.Visible = True
        End Try


    End Sub


End Class
