' Partial form code that numbers stock-journal vouchers, chooses export/import file names under
' the application's ExportImport folder, toggles row selection in the source transaction table,
' and fills the voucher type, destination company and category lists when the form opens.
' fillVchNo reads the numbering settings from mytrans and writes the number into the transaction
' it is given. OpenSaveFile feeds the JSON file name box through btnSearch_Click.
Imports DBOperations

Partial Public Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 for an empty table name. When Numberingmode is 1 or less, it sets InvNo from
    ''' GetMaxID over AutoNum for the current voucher type, below the 14-digit ceiling, then returns
    ''' InvNo converted to Long.
    ''' </summary>
    Private Function fillVchNo(ByVal trans As clstransactionStockJournal, ByVal StrMastertableName As String) As Long
        Try
            If StrMastertableName = "" Then Return 0
            If Not (mytrans.Numberingmode > 1) Then
                If mytrans.BlnPreserveOriginalInvNo = False Then trans.InvNo = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
                ' A preserved number that is still "?" is also replaced, so the placeholder is not
                ' passed to CLng.
                If trans.InvNo = "?" Then trans.InvNo = GetMaxID(StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " and AutoNum <99999999999999 ", "")
            End If
            ' When Numberingmode is above 1, InvNo is returned as it stands.
            Return CLng(trans.InvNo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return CLng(trans.InvNo)
        End Try
    End Function
    ''' <summary>
    ''' Without the dialog it returns only a timestamped file name ending in ".back", with no
    ''' folder. With the dialog it returns the full path that was picked.
    ''' </summary>
    Friend Function OpenSaveFile(ByVal FilePath As String, ByVal blnOpenDialog As Boolean) As String
        Try
            If txtExportPath.Text = "" Then txtExportPath.Text = Application.StartupPath & "\ExportImport"
            ' The folder created is always the default ExportImport folder under the startup path,
            ' whatever the text box holds.
            If Not IO.Directory.Exists(txtExportPath.Text) Then IO.Directory.CreateDirectory(Application.StartupPath & "\ExportImport")
            Dim StrFNameWithExt As String = ""
            If FilePath = "" Then FilePath = Application.StartupPath & "\ExportImport"
            If Not blnOpenDialog Then
                StrFNameWithExt = Now.ToString("ddMMMyyyy") & Now.ToString("HHmmss") & ".back"
            Else
                Dim OpenFileDialog1 As New OpenFileDialog
                OpenFileDialog1.InitialDirectory = FilePath
                If FilePath <> "" Then
                    OpenFileDialog1.InitialDirectory = FilePath
                Else
                    OpenFileDialog1.InitialDirectory = Application.StartupPath & "\ExportImport"
                End If
                OpenFileDialog1.CheckPathExists = True
                OpenFileDialog1.AddExtension = True
                OpenFileDialog1.SupportMultiDottedExtensions = False
                OpenFileDialog1.ValidateNames = True
                OpenFileDialog1.Title = "Export/Import Transactions"
                ' StrFNameWithExt is still empty here, so the dialog always proposes a name in the
                ' pattern ddMMMyyyyHHmmss followed by ".exim".
                If StrFNameWithExt = "" Then
                    OpenFileDialog1.FileName = Now.ToString("ddMMMyyyy") & Now.ToString("HHmmss") & ".exim"
                Else
                    OpenFileDialog1.FileName = StrFNameWithExt
                End If
                OpenFileDialog1.Filter = "Export File|*.exim"
                ' If the dialog is cancelled, FileName keeps the proposed name, so that path is
                ' returned too.
                OpenFileDialog1.ShowDialog()
                FilePath = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                StrFNameWithExt = OpenFileDialog1.FileName
            End If
            ' An empty folder, such as one from a name with no directory part, blanks the result.
            If FilePath = "" Then StrFNameWithExt = ""
            Return StrFNameWithExt
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try
    End Function
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            txtJSONFileName.Text = OpenSaveFile("", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExportFolder.Click
        txtExportPath.Text = Application.StartupPath & "\ExportImport"
    End Sub

    Private Sub chkSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            For I As Integer = 0 To rsSourceTransactions.sqlDT.Rows.Count - 1
                ' Each row's Select column copies the checkbox state. AcceptChanges then marks the
                ' rows unchanged, so these toggles do not appear as pending edits.
                rsSourceTransactions.sqlDT.Rows(I).Item("Select") = chkSelectAll.Checked
            Next
            rsSourceTransactions.sqlDT.AcceptChanges()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On failure only the cursor is restored. No message is shown.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmTransactionTransformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Loads active voucher types whose parent is 1 or 2. A row whose parent has the same
            ' name gets no prefix, and others get "  >  ". Ordering by ParentID then VchTypeID
            ' lists each child under its parent.
            loadcontrol(cboVchtype, "SELECT    tblVchType.VchTypeID,  CASE WHEN tblVchType.VchType = tblVchType_1.VchType THEN '' ELSE '  >  ' END + tblVchType.VchType AS VoucherType, tblVchType.ParentID FROM  tblVchType INNER JOIN  tblVchType AS tblVchType_1 ON tblVchType.ParentID = tblVchType_1.VchTypeID and tblVchType.ActiveStatus=1 and tblVchType.parentid in (1,2) ORDER BY tblVchType.ParentID,tblVchType.VchtypeID", False, False, False, False)
            Dim rsCompany As sqlControl
            rsCompany = New sqlControl
            rsCompany.Open("Select *,SERVERPROPERTY('MachineName') as 'MachineName' from dcsstartup.dbo.tblcompany where ApplicationID=101 Order by CompanyName ")
            Me.cboDestinationCompany.Items.Clear()
            While Not rsCompany.eof
                ' The company the application is currently using is left out, so it cannot be
                ' chosen as the destination.
                If rsCompany.fields("COMPANYCODE").ToString <> DCSApp.CompanyCode Then cboDestinationCompany.AddItem(rsCompany.fields("COMPANYNAME").ToString, CInt(Val(rsCompany.fields("COMPANYID").ToString)), rsCompany.fields("COMPANYCODE").ToString, -1)
                rsCompany.MoveNext()
            End While
            loadcontrol(LstCategory, "Select CategoryID,Category From tblCategories Order By Category", False, False, True, False)
            ' TabPage1 and the import tab are removed when the form loads, so only the other tabs
            ' are shown.
            tabMain.TabPages.Remove(TabPage1)
            tabMain.TabPages.Remove(tabImport)
            Me.Text = "Transaction Transformation"
        Catch ex As Exception
        End Try
    End Sub

End Class
