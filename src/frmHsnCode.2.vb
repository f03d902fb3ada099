' Loads, clears and checks HSN code records in a Windows Forms editor. Loadwindow reads one
' tblHSNCode row, with its tblHSNCodeDetail rows and tax class names, into the header controls and
' the dgvTaxDetails grid, or resets the form through ClearControl for a new entry. The Load
' handler fills the tax class combos and calls SetDgvAccounts, which appends a Delete button
' column and twelve hidden slab columns; Loadwindow writes those columns by name, so it relies on
' that setup having run first. CheckDuplicateHSNTAXCLASS looks for another tblhsncode row with the
' same code-plus-description text and tax class, and F5 on the form routes to the save handler.
Imports System.Data.SqlClient
Imports System.Data.Sql


Partial Public Class frmHsnCode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form for editing HSN record RefId when blnEditMode is True, and otherwise clears
    ''' it for a new entry. The mode is kept in MblnEditMode for other members, and the slab combo
    ''' is reset to index 0 before anything is read, so a missing record leaves it on its first
    ''' item.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        cboSlabCheck.SelectedIndex = 0
        Try

            If MblnEditMode = True Then
                ' The joins run as (tblTaxClass INNER JOIN detail) RIGHT JOIN tblHSNCode. The HSN
                ' row is kept even with no usable detail, giving one row of null detail columns
                ' that isnull turns into 0 or empty text. Detail rows whose TaxClassID has no tax
                ' class are dropped before the outer join. Each remaining detail row gives one
                ' result row with the header columns repeated.
                rs1.Open("select StockOrService,H.HSNID,HsnCode,DEMOHSNID,HsnDecription,isnull(D.TaxClassID,0) as TaxclassId ,isnull(t.TaxName,'') as TaxClass " &
                             ",isnull(D.ValueStartSB1,0) as ValueStartSB1 ,isnull(D.ValueStartSB2,0) as ValueStartSB2 , " &
                              "isnull(D.ValueStartSB3,0) as ValueStartSB3 , isnull(D.ValueStartSB4,0) as ValueStartSB4 " &
                              ",isnull(D.ValueEndSB1,0) as ValueEndSB1 ,isnull(D.ValueEndSB2,0) as ValueEndSB2" &
                              ",isnull(D.ValueEndSB3,0) as ValueEndSB3,isnull(D.ValueEndSB4,0) as ValueEndSB4" &
                              ",isnull(D.TaxClassID1,0) as TaxClassID1,isnull(D.TaxClassID2,0) as TaxClassID2" &
                              ",isnull(D.TaxClassID3,0) as TaxClassID3,isnull(D.TaxClassID4,0) as TaxClassID4 " &
                              ",isnull(D.blnslabsystem,0) as blnslabsystem, isnull(D.EffectiveDate,'') as EffectiveDate , Isnull(D.BlnEffectiveDate,0) as BlnEffectiveDate" &
                              "   from  tblTaxClass T INNER JOIN  tblHSNCodeDetail D ON T.TaxClassID = D.TaxClassID" &
                              " RIGHT OUTER JOIN  tblHSNCode H ON D.HSNID = H.HSNID where H.hsnid =" & RefId)
                ' An empty result, meaning no tblHSNCode row with that id, leaves every field as
                ' it was apart from the reset slab combo.
                If Not rs1.eof Then
                    ' Header controls are filled from the first row only. The record id goes into
                    ' txtHSNCode.Tag, which ClearControl sets to 0 for a new entry.
                    txtHSNCode.Tag = rs1.fields("HSNID")
                    txtHSNCode.Text = rs1.fields("HsnCode")
                    txtHSNDescription.Text = rs1.fields("HsnDecription")
                    ' blnslabsystem is used directly as the combo index, so 0 selects the first
                    ' item and 1 the second; a record with no details gets 0 through isnull.
                    cboSlabCheck.SelectedIndex = rs1.fields("blnslabsystem")
                    cboGoodsService.SelectedItem = rs1("StockOrService").ToString()
                    ' Appending an empty string turns a null DEMOHSNID into text that Val reads as
                    ' 0, so only a stored value of 1 checks the box.
                    chkDemo.Checked = IIf(Val(rs1("DEMOHSNID") & "") = 1, True, False)
                    Dim RowCount As Integer = 0
                    ' One grid row is added per result row. RowCount is taken as the index of the
                    ' row just added, which holds only while the grid has no rows before the loop.
                    While Not rs1.eof

                        dgvTaxDetails.Columns("Taxclass").Visible = True
                        dgvTaxDetails.Rows.Add()
                        ' Only the first loaded row has its with-effect-from and effective date
                        ' cells locked, so later rows keep those cells editable.
                        If RowCount = 0 Then
                            dgvTaxDetails.Rows(RowCount).Cells("WithEffectFrom").ReadOnly = True
                            dgvTaxDetails.Rows(RowCount).Cells("effectiveDate").ReadOnly = True
                        End If
                        ' The tax class name is the cell value and its id is kept as text in the
                        ' cell Tag. A record with no details gives an empty name and id 0.
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClass").Value = rs1.fields("TaxClass").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClass").Tag = rs1.fields("TaxClassID").ToString()
                        If Val(rs1.fields("blnSlabSystem").ToString()) = 1 Then
                            dgvTaxDetails.Rows(RowCount).Cells("SlabSystem").Value = 1
                        Else
                            dgvTaxDetails.Rows(RowCount).Cells("SlabSystem").Value = 0
                        End If
                        ' The date is shown, as a short date, only when the row's flag is 1. For
                        ' flag 0 the cell is blanked and the stored EffectiveDate is ignored.
                        If Val(rs1.fields("blneffectiveDate").ToString()) = 1 Then
                            dgvTaxDetails.Rows(RowCount).Cells("WithEffectFrom").Value = 1
                            dgvTaxDetails.Rows(RowCount).Cells("effectiveDate").Value = FormatDateTime(CDate(rs1.fields("effectiveDate").ToString()), vbShortDate)
                        Else
                            dgvTaxDetails.Rows(RowCount).Cells("WithEffectFrom").Value = 0
                            dgvTaxDetails.Rows(RowCount).Cells("effectiveDate").Value = ""
                        End If
                        ' The four slab bounds and the four slab tax class ids go into the hidden
                        ' columns that SetDgvAccounts adds, looked up by their Name. These cells
                        ' exist only after that method has run from the Load handler.
                        dgvTaxDetails.Rows(RowCount).Cells("StartSB1").Value = rs1.fields("ValueStartSB1").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("StartSB2").Value = rs1.fields("ValueStartSB2").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("StartSB3").Value = rs1.fields("ValueStartSB3").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("StartSB4").Value = rs1.fields("ValueStartSB4").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("ENDSB1").Value = rs1.fields("ValueENDSB1").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("ENDSB2").Value = rs1.fields("ValueENDSB2").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("ENDSB3").Value = rs1.fields("ValueENDSB3").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("ENDSB4").Value = rs1.fields("ValueENDSB4").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClassID1").Value = rs1.fields("TaxClassID1").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClassID2").Value = rs1.fields("TaxClassID2").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClassID3").Value = rs1.fields("TaxClassID3").ToString()
                        dgvTaxDetails.Rows(RowCount).Cells("TaxClassID4").Value = rs1.fields("TaxClassID4").ToString()
                        rs1.MoveNext()
                        RowCount = RowCount + 1
                    End While
                End If
            Else
                ClearControl()
            End If
            lblDcs.BackColor = Color.DarkBlue
            lblDcs.ForeColor = Color.WhiteSmoke
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' F5 saves by calling the save button's handler directly, passing the form as sender and the
    ''' key event args as its EventArgs.
    ''' </summary>
    Private Sub frmHsnCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F5 Then
                cmdSave_Click(Me, e)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The tax class combos are filled before SetDgvAccounts builds the grid columns. The four slab
    ''' combos get every column of the active tax classes, while cboTaxClass gets only id and name;
    ''' all are ordered by id.
    ''' </summary>
    Private Sub frmHsnCode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim langclass As New mylanguage
        Try

            langclass.SetLanguageinForm(Me)
            cboGoodsService.SelectedIndex = 0
            loadcontrol(cboTaxClass1, "Select distinct * from tbltaxclass where activestatus=1 order by TaxclassId", False, False, True, False)
            loadcontrol(cboTaxClass2, "Select distinct * from tbltaxclass where activestatus=1 order by TaxclassId", False, False, True, False)
            loadcontrol(cboTaxClass3, "Select distinct * from tbltaxclass where activestatus=1 order by TaxclassId", False, False, True, False)
            loadcontrol(cboTaxClass4, "Select distinct * from tbltaxclass where activestatus=1 order by TaxclassId", False, False, True, False)
            loadcontrol(cboTaxClass, "Select distinct  TaxclassId , Taxname from tbltaxclass where activestatus=1 order by TaxclassId", False, False, True, False)
            ' The effective date picker starts at the application's date rather than the system
            ' clock.
            dtpEffectiveDate.Value = FormatDateTime(DCSApp.AppDate, vbShortDate)
            SetDgvAccounts()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Window colouring sits outside the Try, so it is still applied after a failure while
        ' loading the combos or columns has been reported.
        Dim windowstyle As New WindowStyles
        windowstyle.changewindowColor(Me)
        tlpGrid.BackColor = My.Settings.MyContrastColor
    End Sub
    ''' <summary>
    ''' Adds the Delete button column and twelve hidden, read-only text columns to dgvTaxDetails.
    ''' The guard on exactly five columns makes a repeat call do nothing, because after the first
    ''' run the grid has eighteen columns.
    ''' </summary>
    Private Sub SetDgvAccounts()
        Try
            If dgvTaxDetails.Columns.Count = 5 Then
                Dim deletecolumn As New DataGridViewButtonColumn
                deletecolumn.Width = 10
                deletecolumn.UseColumnTextForButtonValue = True
                deletecolumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                deletecolumn.FlatStyle = FlatStyle.Standard
                deletecolumn.CellTemplate.Style.BackColor = Color.Red
                deletecolumn.Text = "Delete"
                deletecolumn.HeaderText = "Delete"
                ' Inserting at ColumnCount appends the button as the sixth column, index 5.
                ' UseColumnTextForButtonValue makes every row's button show the Text value,
                ' Delete.
                dgvTaxDetails.Columns.Insert(dgvTaxDetails.ColumnCount, deletecolumn)
                ' Each hidden column is found elsewhere by its Name, not by HeaderText or
                ' DataPropertyName. Loadwindow writes the StartSB, ENDSB and TaxClassID values
                ' into them through those names.
                Dim Column1 As New DataGridViewTextBoxColumn()
                Column1.HeaderText = "StartSB1"
                Column1.DataPropertyName = "StartSB1"
                Column1.HeaderText = "StartSB1"
                Column1.Name = "StartSB1"
                Column1.ReadOnly = True
                Column1.Visible = False
                dgvTaxDetails.Columns.Add(Column1)
                Dim Column2 As New DataGridViewTextBoxColumn()
                Column2.HeaderText = "StartSB2"
                Column2.DataPropertyName = "StartSB2"
                Column2.HeaderText = "StartSB2"
                Column2.Name = "StartSB2"
                Column2.ReadOnly = True
                Column2.Visible = False
                dgvTaxDetails.Columns.Add(Column2)
                Dim Column3 As New DataGridViewTextBoxColumn()
                Column3.HeaderText = "StartSB4"
                Column3.DataPropertyName = "StartSB4"
                Column3.HeaderText = "StartSB4"
                Column3.Name = "StartSB3"
                Column3.ReadOnly = True
                Column3.Visible = False
                dgvTaxDetails.Columns.Add(Column3)
                Dim Column4 As New DataGridViewTextBoxColumn()
                Column4.HeaderText = "StartSB4"
                Column4.DataPropertyName = "StartSB4"
                Column4.HeaderText = "StartSB4"
                Column4.Name = "StartSB4"
                Column4.ReadOnly = True
                Column4.Visible = False
                dgvTaxDetails.Columns.Add(Column4)
                Dim Column5 As New DataGridViewTextBoxColumn()
                Column5.HeaderText = "ENDSB1"
                Column5.DataPropertyName = "ENDSB1"
                Column5.HeaderText = "ENDSB1"
                Column5.Name = "ENDSB1"
                Column5.ReadOnly = True
                Column5.Visible = False
                dgvTaxDetails.Columns.Add(Column5)
                Dim Column6 As New DataGridViewTextBoxColumn()
                Column6.HeaderText = "ENDSB2"
                Column6.DataPropertyName = "ENDSB2"
                Column6.HeaderText = "ENDSB2"
                Column6.Name = "ENDSB2"
                Column6.ReadOnly = True
                Column6.Visible = False
                dgvTaxDetails.Columns.Add(Column6)
                Dim Column7 As New DataGridViewTextBoxColumn()
                Column7.HeaderText = "ENDSB4"
                Column7.DataPropertyName = "ENDSB4"
                Column7.HeaderText = "ENDSB4"
                Column7.Name = "ENDSB3"
                Column7.ReadOnly = True
                Column7.Visible = False
                dgvTaxDetails.Columns.Add(Column7)
                Dim Column8 As New DataGridViewTextBoxColumn()
                Column8.HeaderText = "ENDSB4"
                Column8.DataPropertyName = "ENDSB4"
                Column8.HeaderText = "ENDSB4"
                Column8.Name = "ENDSB4"
                Column8.ReadOnly = True
                Column8.Visible = False
                dgvTaxDetails.Columns.Add(Column8)
                Dim Column9 As New DataGridViewTextBoxColumn()
                Column9.HeaderText = "TaxClassID1"
                Column9.DataPropertyName = "TaxClassID1"
                Column9.HeaderText = "TaxClassID1"
                Column9.Name = "TaxClassID1"
                Column9.ReadOnly = True
                Column9.Visible = False
                dgvTaxDetails.Columns.Add(Column9)
                Dim Column10 As New DataGridViewTextBoxColumn()
                Column10.HeaderText = "TaxClassID2"
                Column10.DataPropertyName = "TaxClassID2"
                Column10.HeaderText = "TaxClassID2"
                Column10.Name = "TaxClassID2"
                Column10.ReadOnly = True
                Column10.Visible = False
                dgvTaxDetails.Columns.Add(Column10)
                Dim Column11 As New DataGridViewTextBoxColumn()
                Column11.HeaderText = "TaxClassID4"
                Column11.DataPropertyName = "TaxClassID4"
                Column11.HeaderText = "TaxClassID4"
                Column11.Name = "TaxClassID3"
                Column11.ReadOnly = True
                Column11.Visible = False
                dgvTaxDetails.Columns.Add(Column11)
                Dim Column12 As New DataGridViewTextBoxColumn()
                Column12.HeaderText = "TaxClassID4"
                Column12.DataPropertyName = "TaxClassID4"
                Column12.HeaderText = "TaxClassID4"
                Column12.Name = "TaxClassID4"
                Column12.ReadOnly = True
                Column12.Visible = False
                dgvTaxDetails.Columns.Add(Column12)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Resets every entry control for a new HSN record, with Tag 0 in place of a loaded HSNID. Each
    ''' combo goes back to its first item only if it has items, because setting index 0 on an empty
    ''' combo throws.
    ''' </summary>
    Private Sub ClearControl()
        Try
            txtHSNCode.Tag = 0
            txtHSNCode.Text = ""
            txtHSNDescription.Text = ""
            If cboGoodsService.Items.Count > 0 Then cboGoodsService.SelectedIndex = 0
            If cboSlabCheck.Items.Count > 0 Then cboSlabCheck.SelectedIndex = 0
            lblSlabSystem.Visible = False
            btnSlab.Visible = False
            txtValueEndSB1.Text = ""
            txtValueEndSB2.Text = ""
            txtValueEndSB3.Text = ""
            txtValueEndSB4.Text = ""
            txtValueStartSB1.Text = ""
            txtValueStartSB2.Text = ""
            txtValueStartSB3.Text = ""
            txtValueStartSB4.Text = ""

            If cboTaxClass1.Items.Count > 0 Then cboTaxClass1.SelectedIndex = 0

            If cboTaxClass2.Items.Count > 0 Then cboTaxClass2.SelectedIndex = 0

            If cboTaxClass3.Items.Count > 0 Then cboTaxClass3.SelectedIndex = 0


            If cboTaxClass4.Items.Count > 0 Then cboTaxClass4.SelectedIndex = 0
            dgvTaxDetails.Rows.Clear()
            ' Rows.Clear leaves the new-row placeholder when users may add rows, so the count can
            ' still be 1. In that case the cells at column positions 3 and 4 of that first row are
            ' made read-only.
            If dgvTaxDetails.Rows.Count > 0 Then
                dgvTaxDetails.Rows(0).Cells(3).ReadOnly = True
                dgvTaxDetails.Rows(0).Cells(4).ReadOnly = True
            End If
            txtHSNCode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Closes at once when no HSN code has been typed. Otherwise it asks before discarding the
    ''' entry, and a No answer returns focus to the code box instead of closing.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Try
            If txtHSNCode.Text = "" Then
                Me.Close()
            Else
                Dim intAns As Integer
                intAns = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If intAns = DialogResult.Yes Then
                    Me.Close()
                ElseIf intAns = DialogResult.No Then
                    txtHSNCode.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when tblhsncode already holds a row whose HSNCODE and HsnDecription, joined
    ''' together, equal StrHSNCODE and whose TaxClassID equals IntTaxClassID. The caller must pass
    ''' code and description concatenated: code 0101 with description Rice is matched only as
    ''' 0101Rice. In edit mode the row with HSNID IntHSNId is excluded, so a record never matches
    ''' itself.
    ''' </summary>
    Private Function CheckDuplicateHSNTAXCLASS(ByRef IntHSNId As Integer, ByRef StrHSNCODE As String, ByRef IntTaxClassID As Integer, ByRef blnEditMode As Boolean) As Boolean
        Dim rsCheck = New sqlControl, rsCheck1 = New sqlControl
        Try
            ' False is the default. It is also the result when a query throws, after the error has
            ' been shown.
            CheckDuplicateHSNTAXCLASS = False
            If blnEditMode Then
                ' Single quotes in the text are doubled so the value stays inside the SQL string
                ' literal; for example Men's is sent as Men''s.
                rsCheck.Open("Select * from tblhsncode where HSNCODE+HsnDecription = '" & Replace(StrHSNCODE, "'", "''") & "' And TaxClassID =  " & IntTaxClassID & " and  HSNID <> " & IntHSNId)
                If rsCheck.RecordCount > 0 Then
                    CheckDuplicateHSNTAXCLASS = True
                    rsCheck1.Open("Select * from tblHSNCodeDetail where  HSNID = " & IntHSNId)
                    If rsCheck1.RecordCount = 0 Then

                    End If
                End If

            Else
                ' A new record has no id yet, so any matching row counts as a duplicate.
                rsCheck.Open("Select * from tblhsncode where HSNCODE+HsnDecription = '" & Replace(StrHSNCODE, "'", "''") & "'  And TaxClassID =  " & IntTaxClassID)
                If rsCheck.RecordCount > 0 Then
                    CheckDuplicateHSNTAXCLASS = True
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Function
End Class
