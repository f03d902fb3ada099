''' <summary>
''' Quick search of the explorer: finds vouchers whose number or party contains the typed text and
''' opens the one chosen (Enter or double click) through LoadForm in edit mode.
''' </summary>
Public Class frmQuickSearch

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, and FillResult then empties the grid without running a
    ''' query.
    ''' </summary>
    Public Sub loadwindow()
        Try
            DGVResult.DataSource = Nothing
            lblCount.Text = ""
            txtSearch.Text = ""
            txtSearch.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub FillResult()
        Try
            If Trim(txtSearch.Text) = "" Then
                DGVResult.DataSource = Nothing
                lblCount.Text = ""
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Headers of the four voucher table pairs, each with its voucher type and parent.
            Dim strSql As String = ""
            ' Each table branch selects the same columns in the same order, so the union all lines
            ' up. Every branch uses the single @Key parameter.
            For Each strTable As String In {"tblSales", "tblPurchase", "tblStockJournal", "tblAccVoucher"}
                If strSql <> "" Then strSql &= " union all "
                strSql &= "select v.InvId, v.VchTypeID, t.ParentID, t.VchType, v.InvNo, v.InvDate, v.Party, v.BillAmt from " & strTable & " v inner join tblVchType t on t.VchTypeID = v.VchTypeID where v.InvNo like @Key or v.Party like @Key"
            Next
            Dim rs As New sqlControl
            ' The key is wrapped in % so it matches anywhere in the number or party; any % or _
            ' the user types also acts as a LIKE wildcard.
            rs.AddParam("@Key", "%" & Trim(txtSearch.Text) & "%")
            ' The union is ordered newest date first, and only the first 200 rows are kept.
            rs.Open("select top 200 * from (" & strSql & ") q order by InvDate desc, InvNo")
            DGVResult.DataSource = rs.sqlDT
            ' The id columns are hidden but stay in the row for OpenSelected to read.
            For Each strCol As String In {"InvId", "VchTypeID", "ParentID"}
                If DGVResult.Columns.Contains(strCol) Then DGVResult.Columns(strCol).Visible = False
            Next
            lblCount.Text = DGVResult.Rows.Count & " voucher(s) found"
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub OpenSelected()
        Try
            If DGVResult.CurrentRow Is Nothing Then Exit Sub
            Dim r As DataGridViewRow = DGVResult.CurrentRow
            ' Passes the current row's hidden InvId, VchTypeID and ParentID. Val turns a blank
            ' cell into 0.
            LoadForm("", True, Val(r.Cells("InvId").Value.ToString), False, Val(r.Cells("VchTypeID").Value.ToString), Val(r.Cells("ParentID").Value.ToString), False, False, Nothing, False, Nothing, "", DateTime.MinValue, DateTime.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            FillResult()
            ' SuppressKeyPress keeps the Enter key from reaching the text box after the search has
            ' run.
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Down And DGVResult.Rows.Count > 0 Then
            DGVResult.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Searched as typed; the explorer also hands over its search key by setting the text.
        FillResult()
    End Sub

    Private Sub DGVResult_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVResult.KeyDown
        If e.KeyCode = Keys.Enter Then
            OpenSelected()
            e.Handled = True
        End If
    End Sub

    Private Sub DGVResult_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVResult.CellDoubleClick
        ' A RowIndex of -1 is the column header, which opens nothing.
        If e.RowIndex >= 0 Then OpenSelected()
    End Sub

    Private Sub frmQuickSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmQuickSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
