Imports System.Data.SqlClient

Partial Public Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

    ''' <summary>Login is offered once a user name and a password are typed.</summary>
    Private Sub txtUserName_TextChanged(sender As Object, e As EventArgs) Handles txtUserName.TextChanged, txtPassword.TextChanged
        btnLogin.Enabled = txtUserName.Text.Trim <> "" And txtPassword.Text <> ""
    End Sub

    ''' <summary>
    ''' Signs in to the destination company as one of its users (checked as frmlogin checks a
    ''' password), keeps its connection for the export and opens the export tab.
    ''' </summary>
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            If cboDestinationCompany.SelectedIndex < 0 Then
                MsgBox("Please select the destination company.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim csb As New SqlConnectionStringBuilder(My.Settings.ConnectionString)
            csb.InitialCatalog = cboDestinationCompany.ItemDataString(cboDestinationCompany.SelectedIndex)
            Dim rs As New sqlControl(csb.ConnectionString, True)
            rs.AddParam("@UserName", txtUserName.Text.Trim)
            rs.Open("Select UserID, PWD From tblUserMaster Where UserName=@UserName")
            Dim blnValid As Boolean = False
            If Not rs.eof Then
                Dim StoredPwd As String = rs("PWD") & ""
                Dim UserPwd As String = IIf(StoredPwd = "" Or StoredPwd.ToUpper = "ADMIN", "admin", DecryptData(StoredPwd))
                blnValid = (UserPwd = txtPassword.Text)
            End If
            If Not blnValid Then
                MsgBox("Invalid user name or password for " & cboDestinationCompany.Text, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            DestCompany = csb.InitialCatalog
            DestinationConnectionString = csb.ConnectionString
            txtLog.Text &= Now.ToString("dd-MMM-yyyy HH:mm:ss") & " Logged in to " & cboDestinationCompany.Text & " as " & txtUserName.Text.Trim & vbCrLf
            tabMain.SelectedTab = tpgExport
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>Takes the settings of the chosen voucher type and lists its vouchers.</summary>
    Private Sub cboVchtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVchtype.SelectedIndexChanged
        If cboVchtype.SelectedIndex < 0 Then Exit Sub
        FillVchTypeClass(cboVchtype.ItemData(cboVchtype.SelectedIndex), mytrans)
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Takes the ticked vouchers into the destination company signed in to, their sales and
    ''' purchase rates raised by the SRate% and PRate% given. Each goes through its voucher window
    ''' with the program pointed at the destination for that time (masters it lacks are created
    ''' there); vouchers taken in are marked transferred here, so they are not listed again.
    ''' </summary>
    Private Sub btnDirectExport_Click(sender As Object, e As EventArgs) Handles btnDirectExport.Click
        If DestCompany = "" Then
            MsgBox("Please login to the destination company first.", MsgBoxStyle.Exclamation)
            tabMain.SelectedTab = tpgLogin
            Exit Sub
        End If
        Dim sPer As Double = Val(txtSRatePer.Text), pPer As Double = Val(txtPRatePer.Text)
        Dim List As New List(Of clstransactionStockJournal)
        For R As Integer = 0 To dgvTransactions.RowCount - 1
            If Not dgvTransactions.Item(0, R).Value Is Nothing AndAlso Not IsDBNull(dgvTransactions.Item(0, R).Value) AndAlso dgvTransactions.Item(0, R).Value = True Then
                Dim trans As New clstransactionStockJournal(CLng(Val(dgvTransactions.Item(1, R).Value)), CLng(Val(dgvTransactions.Item(2, R).Value)), CLng(Val(dgvTransactions.Item(3, R).Value)))
                For Each it As clsStcokJournalItem In trans.transItems
                    it.Rate = it.Rate * (1 + sPer / 100)
                    it.Prate = it.Prate * (1 + pPer / 100)
                Next
                List.Add(trans)
            End If
        Next
        If List.Count = 0 Then
            MsgBox("Please tick the vouchers to export.")
            Exit Sub
        End If
        Dim strSourceConnection As String = My.Settings.ConnectionString
        Dim strSourceCompany As String = DCSApp.CompanyCode
        Dim strTable As String = IIf(Val(cboVchtype.ItemDataString(cboVchtype.SelectedIndex)) = 1, "tblSales", "tblPurchase")
        Dim Done As New List(Of Decimal)
        Try
            Me.Cursor = Cursors.WaitCursor
            My.Settings("ConnectionString") = DestinationConnectionString
            DCSApp.CompanyCode = DestCompany
            For Each trans As clstransactionStockJournal In List
                Dim strResult As String = ""
                Dim lngSourceID As Decimal = trans.InvId
                LoadForm("", False, 0, True, CLng(trans.VchTypeID), 0, False, False, Nothing, True, trans, strResult)
                txtLog.Text &= Now.ToString("dd-MMM-yyyy HH:mm:ss") & " " & trans.VchType & " " & trans.InvNo & " : " & IIf(strResult = "", "exported to " & DestCompany, strResult) & vbCrLf
                If strResult = "" Then Done.Add(lngSourceID)
                Application.DoEvents()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            My.Settings("ConnectionString") = strSourceConnection
            DCSApp.CompanyCode = strSourceCompany
            Me.Cursor = Cursors.Default
        End Try
        Dim rs As New sqlControl
        For Each id As Decimal In Done
            rs.AddParam("@InvID", id)
            rs.Execute("Update " & strTable & " Set Transferred=1 Where InvID=@InvID")
        Next
        btnRefresh.PerformClick()
        MsgBox(Done.Count & " of " & List.Count & " vouchers exported to " & cboDestinationCompany.Text)
    End Sub

    ''' <summary>
    ''' Takes every voucher of the chosen export file into this company, each through its voucher
    ''' window (masters it lacks are created there), and logs the result of each.
    ''' </summary>
    Private Sub btnImportAllTransactions_Click(sender As Object, e As EventArgs) Handles btnImportAllTransactions.Click
        Try
            If txtJSONFileName.Text = "" OrElse Not IO.File.Exists(txtJSONFileName.Text) Then
                MsgBox("Please select the export file to import.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim objFileOperation As New mdlMain.ClsFileOperation
            Dim List As List(Of clstransactionStockJournal) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of clstransactionStockJournal))(objFileOperation.FileOperation(txtJSONFileName.Text, True))
            Dim cntDone As Integer = 0
            For Each trans As clstransactionStockJournal In List
                Dim strResult As String = ""
                LoadForm("", False, 0, True, CLng(trans.VchTypeID), 0, False, False, Nothing, True, trans, strResult)
                txtLog.Text &= Now.ToString("dd-MMM-yyyy HH:mm:ss") & " " & trans.VchType & " " & trans.InvNo & " : " & IIf(strResult = "", "imported", strResult) & vbCrLf
                If strResult = "" Then cntDone += 1
                Application.DoEvents()
            Next
            tabMain.SelectedTab = tpgLog
            MsgBox(cntDone & " of " & List.Count & " vouchers imported.")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
