' Keeps the board-rate form's supporting logic: it rebuilds a SQL view of the latest rate per
' stock batch, moves between saved board-rate vouchers, exports the rate grid to a live Excel
' workbook, and deletes older vouchers. The export-type and export-format combos feed each other,
' so changing the type resets the format, and that rewrites the extension of the export path. Rate
' cells in the grid get a key filter when edited. Navigation and display handlers share form
' state: MblnEditMode, mytrans, and the fill value and start row recorded on mouse down.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Data.DataRowCollection
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Drops and recreates vwBoardRatePLU, with CCID written into the view text, so the view
    ''' reflects only the cost centre from the latest call. The drop's empty catch lets the first
    ''' run continue when the view does not exist yet. The view gives one row per active stock batch
    ''' of an active item whose BatchMode starts with "BoardRate Product". Each rate column takes
    ''' the newest VWBOARDRATENEW row for that batch and CCID, ordered by invdate and then invid, or
    ''' 0 when there is none.
    ''' </summary>
    Private Sub CreatePLUView(CCID As Integer)
        Dim SQLControl As New sqlControl
        Try
            'drop if already created
            SQLControl.Execute("drop  VIEW [dbo].[vwBoardRatePLU]")
        Catch ex As Exception
        End Try
        ' Only a failed create is reported, and the method name is added to the message so it can
        ' be told apart from other errors.
        Try
            'create if not created
            SQLControl.Execute("CREATE VIEW [dbo].[vwBoardRatePLU] AS SELECT        TOP (100) PERCENT dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, dbo.tblItemStock.BatchUnique, dbo.tblItemMaster.PLUNo AS PLUNumber, ISNULL ((SELECT        TOP (1) MrP FROM            dbo.VWBOARDRATENEW AS pit  WHERE        (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ") ORDER BY invdate DESC, invid desc), 0) AS MRP, ISNULL  ((SELECT   TOP (1) Srate1 FROM            dbo.VWBOARDRATENEW AS pit WHERE        (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ") ORDER BY invdate DESC, invid desc), 0.00) AS SRATE1, ISNULL ((SELECT        TOP (1) Srate2 FROM            dbo.VWBOARDRATENEW AS pit WHERE        (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ") ORDER BY invdate DESC, invid desc), 0.00) AS SRATE2, ISNULL ((SELECT        TOP (1) Srate3 FROM            dbo.VWBOARDRATENEW AS pit  WHERE   (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ")                                  ORDER BY invdate DESC, invid desc), 0.00) AS SRATE3, ISNULL                             ((SELECT        TOP (1) Srate4                                  FROM            dbo.VWBOARDRATENEW AS pit                                  WHERE        (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ")                                 ORDER BY invdate DESC, invid desc), 0.00) AS SRATE4, ISNULL                              ((SELECT        TOP (1) Srate5  FROM    dbo.VWBOARDRATENEW AS pit                                  WHERE        (dbo.tblItemStock.BatchUnique = BatchUnique) AND (CCID = " & CCID &
                               ")                                  ORDER BY invdate DESC, invid desc), 0.00) AS SRATE5, dbo.tblItemMaster.IntNoOrWeight as Unit , ISNULL(dbo.tblItemStock.Qty, 0) AS QOH FROM            dbo.tblItemMaster INNER JOIN                          dbo.tblItemStock ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        (dbo.tblItemMaster.ActiveStatus = 1) and (dbo.tblItemStock.ActiveStatus = 1) AND (dbo.tblItemMaster.BatchMode LIKE 'BoardRate Product%') ORDER BY dbo.tblItemMaster.ItemCode ")
        Catch ex As Exception
            MsgBox(ex.Message + "   CreatePLUView", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub cmbDisplayRatesFrom_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDisplayRatesFrom.SelectedValueChanged
        On Error Resume Next
        ' The grid reloads only when the combo itself has focus, so values set in code while the
        ' form loads do not trigger a reload.
        If Me.ActiveControl.Name <> cmbDisplayRatesFrom.Name Then Exit Sub
        grid(MblnEditMode)
    End Sub

    ''' <summary>
    ''' Typed text refreshes the grid the same way a list selection does.
    ''' </summary>
    Private Sub cmbDisplayRatesFrom_TextChanged(sender As Object, e As EventArgs) Handles cmbDisplayRatesFrom.TextChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> cmbDisplayRatesFrom.Name Then Exit Sub
        grid(MblnEditMode)
    End Sub

    Private Sub cboExportType_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboExportType.SelectedValueChanged
        ' Setting SelectedIndex to 0 in either branch fires cboExcelFormat_SelectedValueChanged.
        ' That keeps the extension of txtCsvPath in step with the new default format.
        If cboExportType.Text = "Excel" Then
            cboExcelFormat.Items.Clear()
            cboExcelFormat.Items.Add("Text (Tab delimited)")
            cboExcelFormat.Items.Add("CSV (Comma delimited)")
            cboExcelFormat.SelectedIndex = 0
        Else
            cboExcelFormat.Items.Clear()
            cboExcelFormat.Items.Add("CSV (Comma delimited)")
            cboExcelFormat.Items.Add("txt File")
            cboExcelFormat.SelectedIndex = 0
        End If

    End Sub

    Private Sub cboExcelFormat_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboExcelFormat.SelectedValueChanged
        Try
            If txtCsvPath.Text = "" Then Exit Sub
            Select Case cboExcelFormat.Text
                Case "txt File"
                    ' Replaces the last four characters with the new extension, so the path is
                    ' expected to end in a dot and three letters. For example,
                    ' "C:\rates\board.csv" (18 characters) keeps the first 14 and becomes
                    ' "C:\rates\board.txt". A path shorter than four characters gives a negative
                    ' length, Mid throws, and the catch shows the message.
                    txtCsvPath.Text = Mid(txtCsvPath.Text, 1, Trim(txtCsvPath.Text).Length - 4) + ".txt"
                Case "CSV (Comma delimited)"
                    txtCsvPath.Text = Mid(txtCsvPath.Text, 1, Trim(txtCsvPath.Text).Length - 4) + ".csv"
                Case "Text (Tab delimited)"
                    txtCsvPath.Text = Mid(txtCsvPath.Text, 1, Trim(txtCsvPath.Text).Length - 4) + ".xls"
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnsettings_Click(sender As Object, e As EventArgs) Handles btnsettings.Click
        ' Opens voucher-type settings for the voucher type this form is currently using.
        LoadForm("VCHTYPE", True, mytrans.MVchTypeID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        UPDOWNINVOICES(False)
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        UPDOWNINVOICES(True)
    End Sub
    ''' <summary>
    ''' BLNUP True moves to the next higher InvID of this voucher type, and False moves to the next
    ''' lower one. For example, with saved ids 5, 8 and 12 and voucher 8 loaded, Next loads 12 and
    ''' Previous loads 5. Previous from 5 finds nothing lower and wraps to 12. Next from 12 finds
    ''' nothing and loads a blank new voucher.
    ''' </summary>
    Private Sub UPDOWNINVOICES(ByVal BLNUP As Boolean)
        Try
            'check if a new voucher is pending
            If MblnEditMode = False Then
                If MsgBox("An unsaved voucher is pending. invoice navigation will clear the unsaved voucher. Do you want to proceed any way", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If


            Dim SqlControl As New sqlControl
            Dim Value As Long = Val(txtVoucherNo.Tag)
            ' A zero Tag means no saved voucher is loaded, so the starting point is the highest
            ' InvID of this voucher type.
            If Value = 0 Then Value = GetMaxID("tblBoardRateMaster", "InvID", " vchtypeID=" & mytrans.MVchTypeID, "")
            ' Confirms that the id still exists. A deleted or missing id yields 0, so Next then
            ' finds the lowest voucher and Previous wraps to the highest.
            Dim InvID As Long = Val(GetTableValue("tblBoardRateMaster", "invid", "where INvID=" & Value))
            If BLNUP Then
                SqlControl.Open("Select top 1 InvID from  tblBoardRateMaster  where VchTypeID=" & mytrans.MVchTypeID & " and iNViD>" & InvID & " order by iNViD asc ")

            Else
                SqlControl.Open("Select top 1 InvID from tblBoardRateMaster where VchTypeID=" & mytrans.MVchTypeID & " and iNvid< " & InvID & " order by iNViD desc")
                If SqlControl.eof Then
                    SqlControl.Open("Select top 1 InvID from tblBoardRateMaster where VchTypeID=" & mytrans.MVchTypeID & " order by iNViD Desc ")
                End If
            End If
            ' Either query returns at most one row, so eof here means no neighbour was found in
            ' the requested direction.
            If Not SqlControl.eof Then
                LoadWindow(True, SqlControl("InvID"), mytrans.MVchTypeID, mytrans.MParentVchTypeID)
                NotifyIcon("Board rate ", "Boardrate voucher loaded on edit mode", 5000)

            Else
                NotifyIcon(mytrans.MVchType, "No higher Invoice found. Loading new Invoice", 5000)
                LoadWindow(False, 0, mytrans.MVchTypeID, mytrans.MParentVchTypeID)
                NotifyIcon("Board rate ", "Boardrate voucher loaded on New mode", 5000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Lists this voucher type's board-rate vouchers newest first for picking one to load.
        ShowSearch(Me, "SELECT  InvNo, InvDate, MachinModel, CCID FROM  tblBoardRateMaster where vchtypeID=" & mytrans.MVchTypeID & " Order  by Invdate desc ", mytrans.MVchType, mytrans.MVchTypeID, "", "", Date.MinValue, Date.MinValue)
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.AppStarting
        ExportToExcel()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Drives Excel through late-bound COM. Excel is made visible before filling, so the user
    ''' watches the rows arrive and keeps the workbook afterwards. Headers go in row 1 and grid row
    ''' R goes to sheet row R + 2. Sheet column n takes grid column n, so grid column 0 is not
    ''' exported. The loop stops at RowCount - 2, which leaves out the grid's last row. A cell whose
    ''' Value is Nothing throws on ToString, so export stops there with a message and the rows
    ''' already written stay in the sheet.
    ''' </summary>
    Private Sub ExportToExcel()
        ' Creat the Excel Application object.
        Try
            Dim ObjExcel As Object = CreateObject("Excel.Application")
            ObjExcel.Visible = True
            Dim ObjBook As Object = ObjExcel.Workbooks.Add
            Dim ObjSheet As Object = ObjBook.ActiveSheet
            Dim R As Integer = 0
            Dim C As Integer = 0
            ObjSheet = ObjBook.Sheets("sheet1")
            'add the header line.
            ObjSheet.Cells(1, 1) = "ItemCode"
            ObjSheet.Cells(1, 2) = "ItemName"
            ObjSheet.Cells(1, 3) = "BatchUnique"
            ObjSheet.Cells(1, 4) = "PluNumber"
            ObjSheet.Cells(1, 5) = "Unit"
            ObjSheet.Cells(1, 6) = "Prate"
            ObjSheet.Cells(1, 7) = "Crate"
            ObjSheet.Cells(1, 8) = "MRP"
            ObjSheet.Cells(1, 9) = "Srate1"
            ObjSheet.Cells(1, 10) = "Srate2"
            ObjSheet.Cells(1, 11) = "Srate3"
            ObjSheet.Cells(1, 12) = "Srate4"
            For R = 0 To dgvview.RowCount - 2
                ObjSheet.Cells(R + 2, 1) = (dgvview.Item(1, R).Value.ToString())
                ObjSheet.Cells(R + 2, 2) = (dgvview.Item(2, R).Value.ToString())
                ' The cell is set to text format before the value is written, so batch codes made
                ' of digits keep leading zeros and are not turned into numbers.
                ObjSheet.Cells(R + 2, 3).NumberFormat = "@"
                ObjSheet.Cells(R + 2, 3) = (dgvview.Item(3, R).Value.ToString())
                ObjSheet.Cells(R + 2, 4) = (dgvview.Item(4, R).Value.ToString())
                ObjSheet.Cells(R + 2, 5) = (dgvview.Item(5, R).Value.ToString())
                ObjSheet.Cells(R + 2, 6) = (dgvview.Item(6, R).Value.ToString())
                ObjSheet.Cells(R + 2, 7) = (dgvview.Item(7, R).Value.ToString())
                ObjSheet.Cells(R + 2, 8) = (dgvview.Item(8, R).Value.ToString())
                ObjSheet.Cells(R + 2, 9) = (dgvview.Item(9, R).Value.ToString())
                ObjSheet.Cells(R + 2, 10) = (dgvview.Item(10, R).Value.ToString())
                ObjSheet.Cells(R + 2, 11) = (dgvview.Item(11, R).Value.ToString())
                ObjSheet.Range(ObjSheet.Cells(R + 2, 9), ObjSheet.Cells(R + 2, 9)).Locked = False
            Next
            ' Releases this method's COM references so the Excel process is not held by the form
            ' after the user closes it.
            releaseObject(ObjExcel)
            releaseObject(ObjBook)
            releaseObject(ObjSheet)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Release the object.
    Private Sub releaseObject(obj As Object)
        ' GC.Collect sits in Finally, so it runs whether or not ReleaseComObject throws.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub


    Private Sub cboExcelFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboExcelFormat.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Two confirmations guard an irreversible delete. The cutoff is one month before the newest
    ''' voucher date in the table, not before today. For example, a latest date of 15 March gives a
    ''' cutoff of 15 February.
    ''' </summary>
    Private Sub btnCleanup_Click(sender As Object, e As EventArgs) Handles btnCleanup.Click
        Try
            If MsgBox("This option is for cleaning OLD board rate entries from the database. it will speed up the perfomance of boardrate updator. Do you want to proceed. take a backup for more safety", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim sqlControl As New sqlControl
                sqlControl.Open(
              "SELECT MAX(invdate) as lastdate        " &
"FROM [dbo].[tblBoardRateMaster]")
                Dim lastdate As Date = DCSApp.AppDate
                If Not sqlControl.eof Then lastdate = sqlControl("lastdate")

                lastdate = DateAdd(DateInterval.Month, -1, lastdate)

                If MsgBox(" Software will clear  entries less than " & lastdate & " rates entered after " & lastdate & " will be protected.proceed ( one month data preserved) ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' Detail rows are deleted before masters. Details go when their InvID is below
                    ' the largest InvID among vouchers dated before the cutoff, and masters go by
                    ' date alone. The cutoff is concatenated into the SQL as a date string.
                    sqlControl.Execute(" dELETE FROM tblBoardRateDetail WHERE INVID<( Select  MAX(iNVID) " &
        " From [dbo].[tblBoardRateMaster]   Where Invdate <'" & lastdate & "')")
                    sqlControl.Execute(" dELETE From [dbo].[tblBoardRateMaster] Where Invdate <'" & lastdate & "'")
                    MsgBox("Done . Save and Reload this window", MsgBoxStyle.Information)

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgvview_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvview.CellContentClick
    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox as the editing control for the rate columns 8 to 12. The handler
    ''' is removed before it is added, so repeated edits never attach it twice and each key is
    ''' filtered once.
    ''' </summary>
    Private Sub dgvview_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvview.EditingControlShowing
        'Referenced to System.Windows.Forms
        Dim C As Integer = dgvview.CurrentCell.ColumnIndex
        Select Case C
            Case 8, 9, 10, 11, 12
                Dim tb As TextBox = CType(e.Control, TextBox)
                RemoveHandler tb.KeyPress, AddressOf txtEdit_Keypress
                AddHandler tb.KeyPress, AddressOf txtEdit_Keypress

        End Select
    End Sub
    ''' <summary>
    ''' Accepts only digits, Backspace, '.', Enter and Tab. It allows one decimal point, at most 11
    ''' digits before it and at most DCSApp.Gdecimal digits after it. For example, with Gdecimal 2,
    ''' "12.3" accepts '4' but "12.34" rejects '5'. Any exception is swallowed, which leaves the key
    ''' accepted.
    ''' </summary>
    Private Sub txtEdit_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Try
            Dim text As String = sender.text
            ' A digit typed over any selection clears the whole text, not just the selected part,
            ' before the limits are checked.
            If Len(sender.selectedtext) > 0 And IsNumeric(e.KeyChar.ToString) Then sender.text = "" : text = sender.text
            If InStr(text, ".") > 0 Then
                If e.KeyChar = "." Then e.Handled = True : Exit Sub
                Dim Parts As String() = text.Split(".")
                If Parts(1).Length >= DCSApp.Gdecimal And IsNumeric(e.KeyChar.ToString) Then e.Handled = True : Exit Sub
                ' The integer-part limit applies wherever the caret is, so once 11 digits precede
                ' the point, no digit can be added after it either.
                If Parts(0).Length >= 11 And IsNumeric(e.KeyChar.ToString) Then e.Handled = True : Exit Sub
            Else
                If text.Length >= 11 And IsNumeric(e.KeyChar.ToString) Then e.Handled = True : Exit Sub
            End If
            If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = ChrW(8) Or e.KeyChar = "." Or e.KeyChar = ChrW(13) Or e.KeyChar = ChrW(9) Then e.Handled = False Else e.Handled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkSkipHeader_CheckedChanged(sender As Object, e As EventArgs) Handles chkSkipHeader.CheckedChanged
    End Sub

    Private Sub LabelDCS2_Click(sender As Object, e As EventArgs) Handles LabelDCS2.Click
    End Sub

    Private Sub frmBoardRate_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
    End Sub

    Private Sub dgvview_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvview.CellEndEdit

    End Sub

    ''' <summary>
    ''' Pressing on column 8 or 9 records that cell's value and row in MyFillValue and MyStartRow,
    ''' and any other column clears them. A header click has row index -1, so the indexer throws,
    ''' and the empty catch leaves the previous values unchanged.
    ''' </summary>
    Private Sub dgvview_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvview.CellMouseDown
        Try
            If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then
                MyFillValue = dgvview(e.ColumnIndex, e.RowIndex).Value.ToString
                MyStartRow = e.RowIndex
            Else
                MyFillValue = ""
                MyStartRow = 0

            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
