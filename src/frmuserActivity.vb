''' <summary>
''' Activity monitor: the user log (tbluserLog) that writeuserlog (logins, logouts, vouchers,
''' prints...) and the master tables' audit triggers fill, for a date range, filtered by user,
''' action and a text within the description, newest first.
''' </summary>
Public Class frmuserActivity

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmuserActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim l As New mylanguage
            l.SetLanguageinForm(Me)
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)

            dtpFrom.Value = DCSApp.AppDate
            dtpTo.Value = DCSApp.AppDate
            If dtpFrom.Value.Year < 1900 Then
                dtpFrom.Value = Date.Today
                dtpTo.Value = Date.Today
            End If

            cmbUser.Items.Clear()
            cmbUser.AddItem("<All>", 0, "")
            Dim rs As New sqlControl
            rs.Open("Select UserID,UserName From tbluserMaster Order by UserName")
            Do While Not rs.eof
                cmbUser.AddItem(rs("UserName").ToString(), rs("UserID"), rs("UserName").ToString())
                rs.MoveNext()
            Loop
            cmbUser.SelectedIndex = 0

            cmbAction.Items.Clear()
            cmbAction.AddItem("<All>", 0, "")
            ' The action names writeuserlog and the audit triggers write.
            For Each a As String In New String() {"Insert", "Update", "Delete", "Cancel", "Dislpay", "Print", "DateChanged", "Authorisation", "LoggedIn", "Loggedout"}
                cmbAction.AddItem(a, 0, a)
            Next
            cmbAction.SelectedIndex = 0

            ShowLog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub ShowLog()
        Try
            Dim rs As New sqlControl
            Dim sql As String = "Select DateOf as [Date], Timeof as [Time], Username as [User], [Action], WindowName as [Window], ActionDescription as [Description], UniqueFiledValue as [Reference], SystemName as [System], NewData, OldData From tbluserLog Where DateOf >= @FromDate and DateOf < @ToDate"
            rs.AddParam("@FromDate", dtpFrom.Value.Date)
            rs.AddParam("@ToDate", dtpTo.Value.Date.AddDays(1))
            If cmbUser.SelectedIndex > 0 Then
                sql &= " and Username = @UserName"
                rs.AddParam("@UserName", cmbUser.ItemDataString(cmbUser.SelectedIndex))
            End If
            If cmbAction.SelectedIndex > 0 Then
                sql &= " and [Action] = @Action"
                rs.AddParam("@Action", cmbAction.ItemDataString(cmbAction.SelectedIndex))
            End If
            If Trim(txtSearch.Text) <> "" Then
                sql &= " and ActionDescription like @Search"
                rs.AddParam("@Search", "%" & Trim(txtSearch.Text) & "%")
            End If
            rs.Open(sql & " Order by DateOf desc, Timeof desc")
            dgvLog.DataSource = rs.sqlDT
            If dgvLog.Columns.Contains("Date") Then dgvLog.Columns("Date").DefaultCellStyle.Format = "dd/MMM/yyyy"
            If dgvLog.Columns.Contains("Time") Then dgvLog.Columns("Time").DefaultCellStyle.Format = "HH:mm:ss"
            If dgvLog.Columns.Contains("Description") Then dgvLog.Columns("Description").Width = 320
            lblCount.Text = rs.RecordCount & " entries"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ShowLog()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
