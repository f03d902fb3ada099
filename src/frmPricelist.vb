''' <summary>
''' Shows active items with their stock batches in a grid and lets the user edit up to five sales
''' rates per batch, each either typed directly or derived from a percentage, writing each edit to
''' tblitemstock as soon as a cell changes. Load fills the manufacturer and category filters, then
''' GetPriceListname reads the active price lists and sets a display name and a visibility flag for
''' each of the five rate slots. cmdShow_Click, also run by Enter in the search box, uses those
''' names as column headers when it builds the query and reloads the grid. dgvItem_CellValueChanged
''' recomputes a rate from its percentage and sends an UPDATE for the whole row. dgvItem_MouseUp can
''' copy one percentage into a multi-cell selection, and each copied value goes through that same
''' save.
''' </summary>
Public Class frmPricelist
    Dim Cn As New sqlControl 'Data connection Class to run Sql
    Private Sub frmPricelist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mylan As New mylanguage
        Try
            ' A language failure is only reported, and the rest of the form still loads.
            mylan.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.cmbmanufacturer.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.cmbmanufacturer.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        loadcontrol(cmbmanufacturer, "select mnfID,MnfName from tblManufacturer order by MnfName", False, False, False, False)
        Me.cmbmanufacturer.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.cmbmanufacturer.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cmbcategory.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.cmbcategory.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        loadcontrol(cmbcategory, "select CategoryID,Category from tblCategories order by Category", False, False, False, False)
        Me.cmbcategory.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.cmbcategory.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ' Index 0 is later treated as the "<ALL>" entry: Load selects it, and cmdShow_Click adds
        ' no filter while it is selected.
        cmbmanufacturer.AddItem("<ALL>", 0, "<ALL>", 0)
        cmbcategory.AddItem("<ALL>", 0, "<ALL>", 0)
        Me.cmbmanufacturer.SelectedIndex = 0
        Me.cmbcategory.SelectedIndex = 0
        ' Shown every time the form opens, before colours and price list names are applied.
        MsgBox("Any changes made in the price will affect the billing instantly. This window don't have Save button to finalise sales.", vbInformation)

        Dim WindowColors As New WindowStyles
        WindowColors.changewindowColor(Me)
        ' Runs last in Load but must come before any cmdShow_Click, because the query's column
        ' aliases and the visibility of the rate columns depend on the names and flags it sets.
        GetPriceListname()
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged

    End Sub
    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        Try

            Dim searchwhere As String = ""
            ' Item code, name and batch are joined so one text box matches any of them. Single
            ' quotes are doubled so the literal stays closed: O'Ring becomes '%O''Ring%'.
            If txtSearch.Text <> "" Then searchwhere = " and  dbo.tblItemMaster.ItemCode + dbo.tblItemMaster.ItemName + dbo.tblItemStock.BatchUnique like '%" & Replace(txtSearch.Text, "'", "''") & "%' "
            Dim categorywhere As String = ""
            Dim manufacturerwhere As String = ""
            ' The filters use ItemData of the selected entry as the id. With "<ALL>" at index 0,
            ' only higher indexes filter.
            If Me.cmbcategory.SelectedIndex > 0 Then categorywhere = " and dbo.tblItemMaster.categoryID=" & Me.cmbcategory.ItemData(cmbcategory.SelectedIndex)
            If Me.cmbmanufacturer.SelectedIndex > 0 Then manufacturerwhere = " and dbo.tblItemMaster.mnfID=" & Me.cmbmanufacturer.ItemData(cmbmanufacturer.SelectedIndex)

            ' ARate is the purchase rate including tax. When rateinclusivepurchase is 1 it is
            ' PRate rounded to 3 places. Otherwise tax is added, so PRate 100 with igsttaxper 18
            ' gives 118.000. Decimal places for the other rates come from DCSApp.GQtydecimal.
            ' Percentage columns are aliased "[ <name> Per]", and dgvItem_MouseUp looks for that
            ' "Per" text.
            Dim Strqry As String = " SELECT        TOP (100) PERCENT dbo.tblItemMaster.ItemID, dbo.tblItemStock.ItemStockID, " &
                                    " dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName,dbo.tblItemStock.BatchUnique, 
CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Prate ) as Prate, case when rateinclusivepurchase=1 then round(PRate,3) else round(PRate+(PRate * (igsttaxper / 100)),3) end as ARate , CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Crate ) as Crate,CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.MRP ) as MRP, CASE DiscMode WHEN 0 THEN 'Prate (+)' WHEN 1 THEN 'Crate (+)' WHEN 2 THEN 'MRP (-)' END AS RateCalc ,  
CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate1Per )  as [ " & StrSrate1 & " Per] , CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate1 ) as [ " & StrSrate1 & "]," &
                                    " dbo.tblItemStock.Srate2Per as [ " & StrSrate2 & " Per], CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate2 ) as [ " & StrSrate2 & "], dbo.tblItemStock.Srate3Per as [ " & StrSrate3 & " Per], CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate3 ) as [ " & StrSrate3 & " ], " &
                                    "dbo.tblItemStock.Srate4Per as [ " & StrSrate4 & " Per], CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate4 ) as [ " & StrSrate4 & " ],        dbo.tblItemStock.Srate5Per as [ " & StrSrate5 & " Per], CONVERT(DECIMAL(20," & DCSApp.GQtydecimal & "), dbo.tblItemStock.Srate5 ) as [ " & StrSrate5 & " ]" &
                                    " FROM            dbo.tblItemMaster INNER JOIN " &
                                    "                         dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID INNER JOIN tblHSNCode on tblItemMaster.HSNID=tblHSNCode.HSNID INNER JOIN dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID " &
                                    " WHERE  (dbo.tblItemMaster.ActiveStatus = 1) " & searchwhere & manufacturerwhere & categorywhere & " AND (dbo.tblItemStock.ActiveStatus = 1) " &
                                    " ORDER BY dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName "
            ' Old rows are cleared so the reload does not append to the previous result.
            dgvItem.Rows.Clear()
            loadcontrol(dgvItem, Strqry, False, False, True, False)
            dgvItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            ' The code treats each grid column as one place to the right of its query column:
            ' ItemID at 1, ItemStockID at 2, Prate at 6, Crate at 8, MRP at 9, RateCalc at 10,
            ' then percentage and rate pairs at 11–12 through 19–20. The rest of the form relies
            ' on these same indexes.
            For Each column As DataGridViewColumn In Me.dgvItem.Columns
                Select Case column.Index
                    Case 1, 2
                        dgvItem.Columns(column.Index).Visible = False
                    Case 3, 4, 5, 6, 7, 8, 9

                    ' Every column not listed above becomes editable. Each rate pair is then
                    ' hidden when its price list had no active row in GetPriceListname.
                    Case Else
                        dgvItem.Columns(column.Index).ReadOnly = False
                        If (column.Index = 11 Or column.Index = 12) And BlnSrate1 = False Then
                            dgvItem.Columns(column.Index).Visible = False
                        ElseIf (column.Index = 13 Or column.Index = 14) And BlnSrate2 = False Then
                            dgvItem.Columns(column.Index).Visible = False
                        ElseIf (column.Index = 15 Or column.Index = 16) And BlnSrate3 = False Then
                            dgvItem.Columns(column.Index).Visible = False
                        ElseIf (column.Index = 17 Or column.Index = 18) And BlnSrate4 = False Then
                            dgvItem.Columns(column.Index).Visible = False
                        ElseIf (column.Index = 19 Or column.Index = 20) And BlnSrate5 = False Then
                            dgvItem.Columns(column.Index).Visible = False
                        End If
                End Select
            Next
        Catch exp As Exception
            ' An error after the grid was cleared leaves it empty until the next Show.
            MessageBox.Show(exp.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub dgvItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
        Try
            ' Rows whose cell 1 (ItemID) is empty, such as a blank row, are ignored.
            If dgvItem.Rows(e.RowIndex).Cells(1).Value = "" Then Exit Sub
            lblMessage.Text = ""
            Dim Colname As String
            Dim Srate As Double
            Dim SratePercentageName As String
            ' Maps the edited column to its stored rate column and its price list name. Both the
            ' percentage and the rate of a pair map to the same slot.
            Select Case e.ColumnIndex
                Case 11, 12
                    Colname = "Srate1"
                    SratePercentageName = StrSrate1
                Case 13, 14
                    Colname = "Srate2"
                    SratePercentageName = StrSrate2
                Case 15, 16
                    Colname = "Srate3"
                    SratePercentageName = StrSrate3
                Case 17, 18
                    Colname = "Srate4"
                    SratePercentageName = StrSrate4
                Case 19, 20
                    Colname = "Srate5"
                    SratePercentageName = StrSrate5
            End Select
            ' Reads the stored value before the update, so the message can show the old rate next
            ' to the new one.
            Srate = GetTableValue("tblitemstock", Colname, " where ItemStockId =" & dgvItem.Rows(e.RowIndex).Cells(2).Value)
            ' Odd columns 11 to 19 are percentages. The rate beside them is recomputed from the
            ' base that RateCalc names.
            If e.ColumnIndex = 11 Or e.ColumnIndex = 13 Or e.ColumnIndex = 15 Or e.ColumnIndex = 17 Or e.ColumnIndex = 19 Then
                ' A zero or empty percentage leaves the rate and the database untouched.
                If dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0 Or dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then Exit Sub
                If dgvItem.Rows(e.RowIndex).Cells(10).Value = "Prate (+)" Then
                    ' Prate (+): Prate 100 with 20 percent gives 100 + 100 × 20 / 100 = 120.
                    ' Assigning the rate cell raises CellValueChanged again for that column, so
                    ' the rate branch below also runs.
                    dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = dgvItem.Rows(e.RowIndex).Cells(6).Value + (dgvItem.Rows(e.RowIndex).Cells(6).Value * (dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value / 100))
                ElseIf dgvItem.Rows(e.RowIndex).Cells(10).Value = "Prate (-)" Then
                    dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = dgvItem.Rows(e.RowIndex).Cells(6).Value - (dgvItem.Rows(e.RowIndex).Cells(6).Value * (dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value / 100))
                ElseIf dgvItem.Rows(e.RowIndex).Cells(10).Value = "Crate (+)" Then
                    dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = dgvItem.Rows(e.RowIndex).Cells(8).Value + (dgvItem.Rows(e.RowIndex).Cells(8).Value * (dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value / 100))
                ElseIf dgvItem.Rows(e.RowIndex).Cells(10).Value = "MRP (-)" Then
                    ' MRP (-): MRP 200 with 10 percent gives 200 − 20 = 180. When RateCalc matches
                    ' no branch, the rate cell keeps its value, but the row is still saved.
                    dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = dgvItem.Rows(e.RowIndex).Cells(9).Value - (dgvItem.Rows(e.RowIndex).Cells(9).Value * (dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value / 100))
                End If
                lblMessage.Text = " Item Name  " & dgvItem.Rows(e.RowIndex).Cells(3).Value & " Sales rate is modified [ " & Srate & "  " & SratePercentageName & " changed " & dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value & "]"
                ' All ten rate and percentage values of the row are written, not only the edited
                ' pair. Val turns blank or non-numeric cells into 0, and ItemStockId from cell 2
                ' picks the row.
                Cn.Execute("Update tblitemstock set Srate1 =" & Val(dgvItem.Rows(e.RowIndex).Cells(12).Value) & ",Srate2 =" & Val(dgvItem.Rows(e.RowIndex).Cells(14).Value) & ",Srate3 =" & Val(dgvItem.Rows(e.RowIndex).Cells(16).Value) & ",Srate4 =" & Val(dgvItem.Rows(e.RowIndex).Cells(18).Value) & ",Srate5 =" & Val(dgvItem.Rows(e.RowIndex).Cells(20).Value) & ",Srate1Per =" & Val(dgvItem.Rows(e.RowIndex).Cells(11).Value) & ",Srate2Per =" & Val(dgvItem.Rows(e.RowIndex).Cells(13).Value) & ",Srate3Per =" & Val(dgvItem.Rows(e.RowIndex).Cells(15).Value) & ",Srate4Per =" & Val(dgvItem.Rows(e.RowIndex).Cells(17).Value) & ",Srate5Per =" & Val(dgvItem.Rows(e.RowIndex).Cells(19).Value) & " where ItemStockId = " & Val(dgvItem.Rows(e.RowIndex).Cells(2).Value))
            End If
            ' A rate typed directly into an even column 12 to 20 is saved as entered. Its
            ' percentage is not recalculated.
            If e.ColumnIndex = 12 Or e.ColumnIndex = 14 Or e.ColumnIndex = 16 Or e.ColumnIndex = 18 Or e.ColumnIndex = 20 Then
                lblMessage.Text = " Item Name  " & dgvItem.Rows(e.RowIndex).Cells(3).Value & " Sales rate is modified [ " & Srate & "  " & SratePercentageName & " changed " & dgvItem.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & "]"

                ' Str always writes a period as the decimal point and puts a leading space before
                ' non-negative numbers, so the SQL text does not depend on the regional number
                ' format.
                Cn.Execute("Update tblitemstock set Srate1 =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(12).Value)) & ",Srate2 =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(14).Value)) & ",Srate3 =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(16).Value)) & ",Srate4 =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(18).Value)) & ",Srate5 =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(20).Value)) & ",Srate1Per =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(11).Value)) & ",Srate2Per =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(13).Value)) & ",Srate3Per =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(15).Value)) & ",Srate4Per =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(17).Value)) & ",Srate5Per =" & Str(Val(dgvItem.Rows(e.RowIndex).Cells(19).Value)) & " where ItemStockId = " & Str(Val(dgvItem.Rows(e.RowIndex).Cells(2).Value)))
            End If
        Catch expex As Exception
            MessageBox.Show(expex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub
    ''' <summary>
    ''' Set by GetPriceListname. True only when tblPricelist has an active row for that slot.
    ''' cmdShow_Click hides the slot's two columns when it is False.
    ''' </summary>
    Dim BlnSrate1 As Boolean
    Dim BlnSrate2 As Boolean
    Dim BlnSrate3 As Boolean
    Dim BlnSrate4 As Boolean
    Dim BlnSrate5 As Boolean

    ''' <summary>
    ''' Header names for the five rate slots. They default to "Srate1".."Srate5" and are replaced by
    ''' the active price list's PriceListName.
    ''' </summary>
    Dim StrSrate1 As String
    Dim StrSrate2 As String
    Dim StrSrate3 As String
    Dim StrSrate4 As String
    Dim StrSrate5 As String
    Private Sub GetPriceListname()
        Dim Cn As New sqlControl
        ' Flags and names are reset first, so a slot with no active row is hidden and keeps its
        ' default name.
        BlnSrate1 = False
        BlnSrate2 = False
        BlnSrate3 = False
        BlnSrate4 = False
        BlnSrate5 = False

        StrSrate1 = "Srate1"
        StrSrate2 = "Srate2"
        StrSrate3 = "Srate3"
        StrSrate4 = "Srate4"
        StrSrate5 = "Srate5"
        Try
            Cn.Open("select PriceList,PriceListName,ActiveStatus from tblPricelist Where ActiveStatus = 1  order by PLID")
            Do While Not Cn.eof
                ' The code match ignores case, so "srate1" and "SRATE1" fill the same slot. Codes
                ' other than SRATE1–SRATE5 are skipped. When two active rows share a code, the one
                ' later in PLID order sets the name.
                Select Case UCase(Cn.fields("PriceList"))
                    Case "SRATE1"
                        StrSrate1 = Cn.fields("PriceListName")
                        BlnSrate1 = True
                    Case "SRATE2"
                        StrSrate2 = Cn.fields("PriceListName")
                        BlnSrate2 = True
                    Case "SRATE3"
                        StrSrate3 = Cn.fields("PriceListName")
                        BlnSrate3 = True
                    Case "SRATE4"
                        StrSrate4 = Cn.fields("PriceListName")
                        BlnSrate4 = True
                    Case "SRATE5"
                        StrSrate5 = Cn.fields("PriceListName")
                        BlnSrate5 = True
                End Select
                Cn.MoveNext()
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellContentClick

    End Sub

    Private Sub dgvItem_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvItem.KeyDown

    End Sub

    Private Sub dgvItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvItem.KeyPress

    End Sub

    Private Sub dgvItem_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvItem.ColumnHeaderMouseClick

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs the same search as the Show button. The handler ignores its arguments, so
        ' Nothing is passed.
        If e.KeyCode = Keys.Enter Then cmdShow_Click(Nothing, Nothing)
    End Sub

    Private Sub dgvItem_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvItem.MouseUp
        Try
            ' Only applies when the first selected cell sits in a percentage column, recognised by
            ' the "Per" in its header.
            If InStr(dgvItem.Columns(dgvItem.SelectedCells(0).ColumnIndex).HeaderText, "Per") > 0 Then
                If dgvItem.SelectedCells.Count > 1 Then
                    ' The value offered is taken from row 0 of that column, the grid's top row,
                    ' not from the clicked cell.
                    If MsgBox("Do you want to autofill  [" & dgvItem.Item(dgvItem.SelectedCells(0).ColumnIndex, 0).Value & "] to other selected fields", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        For i = 0 To dgvItem.SelectedCells.Count - 1
                            ' Each selected cell's row gets the row-0 value in the first selected
                            ' cell's column. For example, 15 in row 0 with three cells selected
                            ' sets 15 in those three rows. Every assignment raises
                            ' CellValueChanged, which recomputes and saves that row.
                            Me.dgvItem.Item(dgvItem.SelectedCells(0).ColumnIndex, dgvItem.SelectedCells(i).RowIndex).Value = dgvItem.Item(dgvItem.SelectedCells(0).ColumnIndex, 0).Value
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
