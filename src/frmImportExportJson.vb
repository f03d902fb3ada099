' Runs as a dialog in one of two modes, set by setwindow, which must be called before the form is
' shown. Export reads the voucher named by the stored invoice and voucher type ids, serializes the
' whole transaction object as indented JSON, and writes it to the chosen path. Import never parses
' the file: it only looks for marker text, then reports the path with DialogResult OK. Every path
' out of the form except a successful import leaves DCSApp.jsonGlobalFileName empty.
Imports Newtonsoft.Json
''' <summary>
''' Moves a voucher to and from a JSON file. Export writes the open voucher, read through
''' clstransactionStockJournal, to a file; import picks a file still marked as waiting and hands its
''' name back in DCSApp.jsonGlobalFileName, from which the voucher window creates a new voucher.
''' </summary>
Public Class frmImportExportJson
    ''' <summary>
    ''' These fields are copied from setwindow; btnBrowse and btnOK read them to choose the mode and
    ''' the voucher to export.
    ''' </summary>
    Dim MInvID As Long
    Dim MVchTypeID As Long
    Dim MParentVchTypeID As Long
    Dim MblnExport As Boolean
    Dim MVchNo As String
    Dim MVchDate As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub setwindow(ByVal InvID As Long, ByVal VchTypeID As Long, ByVal ParentVchTypeID As Long, ByVal blnExport As Boolean, ByVal VchNo As String, ByVal VchDate As String)
        Try
            MInvID = InvID
            MVchTypeID = VchTypeID
            MParentVchTypeID = ParentVchTypeID
            MblnExport = blnExport
            MVchNo = VchNo
            MVchDate = VchDate
            ' Nothing is handed back until a file is chosen.
            DCSApp.jsonGlobalFileName = ""
            lblStatus.Text = ""
            If MblnExport Then
                Me.Text = "Export Voucher to JSON"
                lblVoucher.Text = VchNo & "  " & VchDate
                btnOK.Text = "&Export"
                Dim strFolder As String = "C:\DCSData\Json"
                ' The proposed file name comes from the voucher number and date, passed through
                ' CleanFileName. For example, "PB 12_3/4" becomes "PB12_3-4.json" in the default
                ' folder.
                txtFileName.Text = System.IO.Path.Combine(strFolder, CleanFileName(VchNo & "_" & VchDate) & ".json")
            Else
                Me.Text = "Import Voucher from JSON"
                ' An import creates a new voucher, so only the name of the voucher type is shown.
                lblVoucher.Text = GetTableValue("tblVchType", "VchType", " where VchTypeID=" & Val(VchTypeID)) & " (new voucher)"
                btnOK.Text = "&Import"
                txtFileName.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Each character the file system forbids in a name becomes "-", and then all spaces are
    ''' removed.
    ''' </summary>
    Private Function CleanFileName(ByVal strName As String) As String
        For Each c As Char In System.IO.Path.GetInvalidFileNameChars
            strName = strName.Replace(c, "-"c)
        Next
        Return strName.Replace(" ", "")
    End Function

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Try
            If MblnExport Then
                Using dlg As New SaveFileDialog
                    dlg.Filter = "JSON files (*.json)|*.json"
                    ' Only the name part of the proposed path is offered as the default name in
                    ' the save dialog.
                    dlg.FileName = System.IO.Path.GetFileName(txtFileName.Text)
                    If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtFileName.Text = dlg.FileName
                End Using
            Else
                Using dlg As New OpenFileDialog
                    dlg.Filter = "JSON files (*.json)|*.json|All files (*.*)|*.*"
                    If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtFileName.Text = dlg.FileName
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If Trim(txtFileName.Text) = "" Then
                MsgBox("Please select a file.", MsgBoxStyle.Information)
                txtFileName.Focus()
                Exit Sub
            End If
            Dim clsFo As New ClsFileOperation
            Cursor = Cursors.WaitCursor
            If MblnExport Then
                Dim trans As New clstransactionStockJournal(MInvID, MVchTypeID, MParentVchTypeID)
                ' Building the transaction object reads the voucher. Unless its settings exist and
                ' report JsonCreatedSuccess, nothing is written.
                If trans.Mysettings Is Nothing OrElse trans.Mysettings.JsonCreatedSuccess = False Then
                    Cursor = Cursors.Default
                    MsgBox("The voucher could not be read for export.", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' GetDirectoryName returns an empty string for a bare file name; in that case no
                ' folder is created.
                Dim strFolder As String = System.IO.Path.GetDirectoryName(txtFileName.Text)
                If strFolder <> "" AndAlso Not System.IO.Directory.Exists(strFolder) Then System.IO.Directory.CreateDirectory(strFolder)
                ' The settings carry the "//WAITING//" mark, which the importing side replaces once
                ' the voucher has been created from this file.
                clsFo.FileOperation(txtFileName.Text, False, JsonConvert.SerializeObject(trans, Formatting.Indented), False)
                Cursor = Cursors.Default
                NotifyIcon("JSON Export", MVchNo & " exported to " & txtFileName.Text, 5000)
            Else
                If Not System.IO.File.Exists(txtFileName.Text) Then
                    Cursor = Cursors.Default
                    MsgBox("File Not Exist", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim strJson As String = clsFo.FileOperation(txtFileName.Text, True, "", False)
                ' The text is searched rather than parsed. "//WAITING//" means the file is ready
                ' to import, "/IMPORTED/" means it was already used, and anything else is rejected
                ' as foreign.
                If InStr(strJson, "//WAITING//") = 0 Then
                    Cursor = Cursors.Default
                    If InStr(strJson, "/IMPORTED/") > 0 Then
                        MsgBox("This file has already been imported.", MsgBoxStyle.Information)
                    Else
                        MsgBox("This is not a voucher file of " & My.Settings.MainProductName & ".", MsgBoxStyle.Information)
                    End If
                    Exit Sub
                End If
                ' Only the path is handed back; the calling window reads the file and creates the
                ' voucher.
                DCSApp.jsonGlobalFileName = txtFileName.Text
                Cursor = Cursors.Default
            End If
            ' The export path also ends here, with DialogResult OK after the file is written.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Close always reports that no file was chosen, even if setwindow was never called.
        DCSApp.jsonGlobalFileName = ""
        Me.Close()
    End Sub

    Private Sub frmImportExportJson_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
