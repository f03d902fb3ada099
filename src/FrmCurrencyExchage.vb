''' <summary>
''' Keeps a grid of currency conversion rates for a single date and writes them to
''' tblCurrencyDetail. On load the Currency combo column is filled from tblCurrency, and Loadwindow
''' then fills the grid from stored rows or clears it. btnSave_Click writes every row except the
''' blank last one. MblnEditMode, set only by Loadwindow, decides whether saving just inserts or
''' first deletes each row's record and reinserts it. The Tag of each row's column-1 cell carries
''' that row's CurrencyDetailID, and CellLeave keeps columns 1 and 2 as reciprocals of each other.
''' </summary>
Public Class FrmCurrencyExchage
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' No Handles clause is attached here; the Close button is wired to CmdClose_Click_1.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim strSQL As String
            Dim lngRefId As Integer
            Dim lngCurrencyID As Integer
            If dgvExchange.RowCount = 0 Then
                MessageBox.Show("Enter Currency to Convert")
                DtpDate.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' The upper bound RowCount - 2 skips the last row, which Loadwindow and the grid
                ' handlers always keep blank. With 3 rows, only indexes 0 and 1 are saved.
                For i As Integer = 0 To dgvExchange.RowCount - 2
                    ' Apostrophes in the currency name are doubled so the quoted SQL literal stays
                    ' intact.
                    lngCurrencyID = GetTableValue("tblCurrency", "CurrencyID", "where FormalName ='" & Replace(dgvExchange.Item(0, i).Value & "", "'", "''") & "'")
                    ' GetMaxID runs inside the loop after the previous insert has executed, and
                    ' its result becomes this row's CurrencyDetailID.
                    lngRefId = GetMaxID("tblCurrencyDetail", "CurrencyDetailID", "", "")
                    ' Val reads only a period as the decimal point, and the invariant-culture
                    ' ToString writes it back the same way. For example, "82.5" is stored as 82.5
                    ' whatever the machine locale.
                    strSQL = "Insert into tblCurrencyDetail (CurrencyDetailID,CurrencyID,VchDate,Conversion,UserID,SystemName,LastUpdateDate,LastUpdateTime) values(" & lngRefId & "," & lngCurrencyID & ",'" & DtpDate.Value & "'," & Val(dgvExchange.Rows(i).Cells(1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
                    cn.Execute(strSQL)
                Next
            Else
                ' Every row's existing record is deleted by its Tag ID before any reinsert. A row
                ' with an empty Tag gives Val 0, so its delete targets ID 0.
                For i As Integer = 0 To dgvExchange.RowCount - 2
                    strSQL = "Delete from tblCurrencyDetail where currencyDetailID =" & Val(dgvExchange.Item(1, i).Tag)
                    cn.Execute(strSQL)
                Next
                For i As Integer = 0 To dgvExchange.RowCount - 2
                    ' Rows typed in during editing have no stored ID, so they get a new one here
                    ' and keep it in the Tag.
                    If Val(dgvExchange.Item(1, i).Tag) = 0 Then
                        dgvExchange.Item(1, i).Tag = GetMaxID("tblCurrencyDetail", "CurrencyDetailID", "", "")
                    End If
                    lngCurrencyID = GetTableValue("tblCurrency", "CurrencyID", "where FormalName ='" & Replace(dgvExchange.Item(0, i).Value & "", "'", "''") & "'")
                    ' The ID is reused from the Tag, so an edited record keeps the same
                    ' CurrencyDetailID after the delete and reinsert.
                    strSQL = "Insert into tblCurrencyDetail (CurrencyDetailID,CurrencyID,VchDate,Conversion,UserID,SystemName,LastUpdateDate,LastUpdateTime) values(" & Val(dgvExchange.Item(1, i).Tag) & "," & lngCurrencyID & ",'" & DtpDate.Value & "'," & Val(dgvExchange.Rows(i).Cells(1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
                    cn.Execute(strSQL)
                Next
            End If

            ' Passing False switches to new-entry mode through ClearControl, so a second save
            ' inserts instead of replacing.
            Loadwindow(False)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is restored here because the failure may have happened while the wait
            ' cursor was showing.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True, the rows matching RefId are loaded into the grid. With False, the
    ''' form is cleared. Either way the value is stored in MblnEditMode for btnSave_Click.
    ''' </summary>
    Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode ' edit mode is true mean update
        Try
            If MblnEditMode Then
                rs.Open("select * from tblCurrencyDetail where CurrencyDetailID =" & RefId)
                If Not rs.eof Then
                    DtpDate.Value = rs.fields("VchDate")
                    With dgvExchange
                        ' One row is added before the loop, and each pass fills the last row and
                        ' then adds another. The grid therefore ends with the blank trailing row
                        ' that saving skips.
                        .Rows.Add()
                        Do While Not rs.eof
                            .Item(1, .RowCount - 1).Tag = rs.fields("CurrencyDetailID")
                            .Item(1, .RowCount - 1).Value = rs.Item("Conversion")
                            ' Column 2 shows the inverse rate. A Conversion of 4 gives ".25",
                            ' because the leading # pattern drops the zero.
                            If dgvExchange.Item(1, .RowCount - 1).Value > 0 Then
                                dgvExchange.Item(2, .RowCount - 1).Value = Format(1 / dgvExchange.Item(1, .RowCount - 1).Value, "#.#####")
                            Else
                                ' Zero or negative rates show 0, which avoids dividing by zero.
                                dgvExchange.Item(2, .RowCount - 1).Value = 0
                            End If

                            .Item(0, .RowCount - 1).Value = GetTableValue("tblCurrency", "FormalName", "Where  CurrencyID =" & rs.Item("CurrencyID"))
                            .Rows.Add()
                            rs.MoveNext()
                        Loop
                    End With
                    DtpDate.Focus()
                End If
            Else
                ClearControl()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ClearControl()
        Try
            DtpDate.Tag = 0
            ' The date is set through a formatted string that carries no time, so the time of day
            ' is dropped.
            DtpDate.Value = Format(Now, "dd-MMM-yyyy")
            dgvExchange.Rows.Clear()
            If dgvExchange.Rows.Count = 0 Then
                AddRow()
            End If
            ' AddRow sets Tags to "", which Val reads as 0, so normally no second blank row is
            ' added here.
            If Val(dgvExchange.Item(1, dgvExchange.RowCount - 1).Tag) <> 0 Then
                AddRow()
            End If
            DtpDate.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmCurrencyExchage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 saves through the same path as the Save button.
        If e.KeyCode = System.Windows.Forms.Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmCurrencyExchange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ML As New mylanguage
        Try
            ML.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Dim cboItemName As New DataGridViewComboBoxColumn

            ' The grid's "Currency" column replaces the newly created combo column. Its item list
            ' becomes the source of the names that btnSave_Click looks up in tblCurrency.
            cboItemName = dgvExchange.Columns("Currency")
            Dim rs As New sqlControl
            rs.Open("Select CurrencyId , FormalName from tblCurrency")
            If Not rs.eof Then
                cboItemName.Items.Clear()
                Do While Not rs.eof
                    ' Each call adds a single name from the current record.
                    cboItemName.Items.AddRange(rs.fields("FormalName"))
                    rs.MoveNext()
                Loop
            End If
            ' The form opens in edit mode on CurrencyDetailID 24.
            Loadwindow(True, 24)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub AddRow()
        ' Errors while building the row are ignored, so AddRow never reports a failure.
        On Error Resume Next
        Dim dgvrow As New DataGridViewRow
        Dim intC As Integer
        ' CreateCells builds cells that match the grid's current columns, so the loop covers every
        ' column.
        dgvrow.CreateCells(dgvExchange)
        For intC = 0 To dgvrow.Cells.Count - 1
            dgvrow.Cells(intC).Value = ""
            dgvrow.Cells(intC).Tag = ""
        Next
        dgvExchange.Rows.Add(dgvrow)
    End Sub

    Private Sub dgvExchange_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExchange.CellEndEdit
        Try
            Dim col As Integer = dgvExchange.CurrentCell.ColumnIndex
            Dim row As Integer = dgvExchange.CurrentCell.RowIndex

            ' After the last column, focus moves to column 0 of the next row. Otherwise the up key
            ' cancels the grid's move down after Enter, and focus moves one column right.
            If col = dgvExchange.Columns.Count - 1 Then
                If row < dgvExchange.Rows.Count - 1 Then
                    dgvExchange.CurrentCell = dgvExchange(0, row + 1)
                End If
            Else
                If row < dgvExchange.Rows.Count - 1 Then SendKeys.Send("{up}")
                dgvExchange.CurrentCell = dgvExchange(col + 1, row)
            End If
            ' Reaching the last row adds a blank row, keeping the trailing empty row that saving
            ' skips.
            If dgvExchange.CurrentCell.RowIndex = (dgvExchange.RowCount - 1) Then
                AddRow()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvExchange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvExchange.KeyPress
        Try
            ' Chr(13) is the Enter key.
            If e.KeyChar = Chr(13) Then
                Dim col As Integer = dgvExchange.CurrentCell.ColumnIndex
                Dim row As Integer = dgvExchange.CurrentCell.RowIndex
                ' On the last column, focus returns to column 0 of the same row. Otherwise it
                ' moves right and up one row, which offsets the row change caused by Enter.
                If col = dgvExchange.Columns.Count - 1 Then
                    If row < dgvExchange.Rows.Count Then
                        dgvExchange.CurrentCell = dgvExchange(0, row)
                    End If
                Else
                    dgvExchange.CurrentCell = dgvExchange(col + 1, row - 1)
                End If
                If dgvExchange.CurrentCell.RowIndex = dgvExchange.Rows.Count Then
                    AddRow()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvExchange_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvExchange.CellLeave
        Try
            ' Columns 1 and 2 are reciprocals, and leaving either one recomputes the other.
            ' Entering 2 in column 2 sets column 1 to ".5".
            Select Case e.ColumnIndex
                Case 1 'Conversion

                    dgvExchange.Columns(2).DefaultCellStyle.Format = "#.#####"
                    If Val(dgvExchange.Item(1, e.RowIndex).Value) > 0 Then
                        dgvExchange.Item(2, e.RowIndex).Value = Format(1 / dgvExchange.Item(1, e.RowIndex).Value, "#.#####")
                    Else
                        dgvExchange.Item(2, e.RowIndex).Value = 0
                    End If
                Case 2
                    dgvExchange.Columns(2).DefaultCellStyle.Format = "##.####"
                    If Val(dgvExchange.Item(2, e.RowIndex).Value) > 0 Then
                        dgvExchange.Item(1, e.RowIndex).Value = Format(1 / dgvExchange.Item(2, e.RowIndex).Value, "#.#####")
                    Else
                        dgvExchange.Item(1, e.RowIndex).Value = 0
                    End If
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub CmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim Asw As Integer
        Asw = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' The numbers 6 and 7 are the values of DialogResult.Yes and DialogResult.No. Answering No
        ' leaves the form open.
        If Asw = 6 Then
            Me.Close()
            Exit Sub
        ElseIf Asw = 7 Then
            Exit Sub
        End If
    End Sub

End Class
