''' <summary>
''' Loads gift vouchers joined to their ledger records into a grid through one sqlControl, then
''' filters that grid as the search text changes. The query builds an ANYWHERE column from the
''' voucher number and the ledger's code, name, phone, mobile, address and email, so one LIKE filter
''' matches any of them.
''' </summary>
Public Class frmgiftVoucherView
    ''' <summary>
    ''' The database is chosen from DCSApp.CompanyCode and the server from
    ''' My.Settings.SQLServerName.
    ''' </summary>
    Dim bsdata As New sqlControl($"password=YOUR_PASSWORD;User ID=sa;Initial Catalog={DCSApp.CompanyCode};Data Source={My.Settings.SQLServerName}", True)
    Private Sub frmgiftVoucherView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strsql As String = "SELECT        TOP (100) PERCENT dbo.tblGiftVoucher.GIftVoucherID, dbo.tblGiftVoucher.GiftVoucherNo, tblGiftVoucher.Status,dbo.tblGiftVoucher.GiftVchStartDate, dbo.tblGiftVoucher.GiftVchEndDate, dbo.tblGiftVoucher.GiftVchAmount,dbo.tblGiftVoucher.GiftVchConditionsText, CAST(dbo.tblGiftVoucher.GiftVoucherNo AS varchar) + dbo.tblLedger.LedgerCode + dbo.tblLedger.LedgerName + dbo.tblLedger.Phone + dbo.tblLedger.MobileNo + dbo.tblLedger.Address + dbo.tblLedger.EmailAddress AS ANYWHERE FROM            dbo.tblGiftVoucher INNER JOIN dbo.tblLedger ON dbo.tblGiftVoucher.LedgerID = dbo.tblLedger.LID ORDER BY dbo.tblLedger.LedgerCode"
        bsdata.Open(strsql)
        dgvGiftVoucher.DataSource = bsdata.bsData
        ' The first column, the voucher ID, is hidden only when the query returns more than two
        ' columns.
        If dgvGiftVoucher.Columns.Count > 2 Then dgvGiftVoucher.Columns(0).Visible = False
        Dim ws As New WindowStyles
        ws.changewindowColor(Me)
        Dim ml As New mylanguage
    End Sub


    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Empty text applies the pattern '%%', which clears the search.
        If txtSearch.Text = "" Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", ""))
        ' Single quotes are doubled so the typed text stays inside the filter's string literal;
        ' for example, O'Neil becomes O''Neil.
        If txtSearch.Text <> "" Then bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", txtSearch.Text.ToString().Replace("'", "''")))
    End Sub
End Class
