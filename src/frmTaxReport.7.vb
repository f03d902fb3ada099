' Partial form class that responds to CHKNEWWINDOW check changes with an empty handler.
Partial Public Class frmTaxReport
    Inherits Form

    ''' <summary>
    ''' Runs on every check-state change but takes no action.
    ''' </summary>
    Private Sub CHKNEWWINDOW_CheckedChanged(sender As Object, e As EventArgs) Handles CHKNEWWINDOW.CheckedChanged

    End Sub
End Class
