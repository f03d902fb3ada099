' Builds and maintains the layout of a report designer form. On load it fills the dgvSettings grid
' with one row per page, border, size and image setting. Each row holds a visible label, an
' editable value and a hidden key, and later code reads some rows by position, so row order is
' part of the contract. Item text boxes are snapped into rows whenever one is resized or released
' after a mouse action. The header, body and footer panels are re-stacked and re-sized from the
' page width and margin rows whenever the header moves or resizes or the body moves. Errors are
' caught inside each routine that does work and reported in a message box.
Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads and builds the settings grid one row at a time. The value cell's
    ''' type (text, True/False combo, border-style combo or image) decides how each setting is
    ''' edited. AlignPanels reads the Value column by index, so PageWidth must stay at row 1 and
    ''' LeftMargin and RightMargin at rows 2 and 3.
    ''' </summary>
    Private Sub frmReportDesigner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The ruler label's text is cleared, but AlignPanels still uses its Top and Height to
            ' place pnlMain.
            lblRuler.Text = ""
            SetMyCaption()
            ' With CheckOnClick off, the first click on a chkFields item only selects it and a
            ' second click toggles its check.
            chkFields.CheckOnClick = False
            Dim cbCell As New DataGridViewComboBoxCell, txCell As New DataGridViewTextBoxCell, chkCell As New DataGridViewCheckBoxCell, imgcell As New DataGridViewImageCell

            cbCell.Items.AddRange("None", "Solid", "Dashed", "Dotted", "Double")
            ' Settings holds the label, Value the editable setting and FieldName a hidden key. For
            ' several rows the key differs from the label (PaperHeight for PageHeight,
            ' blnItemLeftBorder for ItemLeftBorder), so label and key are not interchangeable.
            dgvSettings.Columns.Add("Settings", "Settings")
            dgvSettings.Columns.Add("Value", "Value")
            dgvSettings.Columns.Add("FieldName", "FieldName")
            ' Sorting is disabled on every column; a user sort would reorder rows and shift the
            ' index-based reads in AlignPanels.
            dgvSettings.Columns.Item("Settings").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvSettings.Columns.Item("Value").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvSettings.Columns.Item("FieldName").SortMode = DataGridViewColumnSortMode.NotSortable
            ' Only the label column is read-only; values stay editable.
            dgvSettings.Columns.Item("Settings").ReadOnly = True

            dgvSettings.Columns.Item("FieldName").Visible = False
            ' Cells are added in column order so that Cells(0), Cells(1) and Cells(2) line up with
            ' Settings, Value and FieldName before the row is appended.
            Dim dgvRow As New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            ' Page height and width are stored as Integers while the margins are strings.
            ' AlignPanels passes each through ToString and Val, so both forms parse alike. Val
            ' accepts only a period as decimal separator and yields 0 for non-numeric text.
            dgvRow.Cells(0).Value = "PageHeight"
            dgvRow.Cells(1).Value = 11
            dgvRow.Cells(2).Value = "PaperHeight"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            ' Row index 1, read by AlignPanels as the page width; with the defaults, 8 minus
            ' margins of 0.5 and 0.5 leaves 7.
            dgvRow.Cells(0).Value = "PageWidth"
            dgvRow.Cells(1).Value = 8
            dgvRow.Cells(2).Value = "PaperWidth"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            ' Rows 2 and 3 (LeftMargin, RightMargin) are subtracted from the page width in
            ' AlignPanels; the top and bottom margins are not read there.
            dgvRow.Cells(0).Value = "LeftMargin"
            dgvRow.Cells(1).Value = "0.5"
            dgvRow.Cells(2).Value = "LeftMargin"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "RightMargin"
            dgvRow.Cells(1).Value = "0.5"
            dgvRow.Cells(2).Value = "RightMargin"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "TopMargin"
            dgvRow.Cells(1).Value = "0.5"
            dgvRow.Cells(2).Value = "TopMargin"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "BottomMargin"
            dgvRow.Cells(1).Value = "0.5"
            dgvRow.Cells(2).Value = "BottomMargin"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "DesignerHeight"
            dgvRow.Cells(1).Value = "10"
            dgvRow.Cells(2).Value = "DesignerHeight"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "NoOfItems"
            dgvRow.Cells(1).Value = "10"
            dgvRow.Cells(2).Value = "NoOfItems"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemCaptionSize"
            dgvRow.Cells(1).Value = "10"
            dgvRow.Cells(2).Value = "ItemCaptionSize"
            dgvSettings.Rows.Add(dgvRow)

            ' Boolean settings use a combo cell offering the strings "True" and "False". The
            ' default must match one of those items exactly, because a combo cell whose value is
            ' not in its Items raises the grid's DataError event.
            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            ' A new cell is created for every row because a cell instance can belong to only one
            ' row.
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("True", "False")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemCaptionBold"
            dgvRow.Cells(1).Value = "False"
            dgvRow.Cells(2).Value = "ItemCaptionBold"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("True", "False")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemLeftBorder"
            dgvRow.Cells(1).Value = "False"
            dgvRow.Cells(2).Value = "blnItemLeftBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("True", "False")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemRightBorder"
            dgvRow.Cells(1).Value = "False"
            dgvRow.Cells(2).Value = "blnItemRightBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("True", "False")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemTopBorder"
            dgvRow.Cells(1).Value = "False"
            dgvRow.Cells(2).Value = "blnItemTopBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("True", "False")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)


            dgvRow.Cells(0).Value = "ItemBottomBorder"
            dgvRow.Cells(1).Value = "False"
            dgvRow.Cells(2).Value = "blnItemBottomBorder"
            dgvSettings.Rows.Add(dgvRow)

            ' Paper border rows offer the five style names, and the default None is one of them.
            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("None", "Solid", "Dashed", "Dotted", "Double")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "PaperTopBorder"
            dgvRow.Cells(1).Value = "None"
            dgvRow.Cells(2).Value = "TopBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("None", "Solid", "Dashed", "Dotted", "Double")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "PaperBottomBorder"
            dgvRow.Cells(1).Value = "None"
            dgvRow.Cells(2).Value = "BottomBorder"
            dgvSettings.Rows.Add(dgvRow)


            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("None", "Solid", "Dashed", "Dotted", "Double")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "PaperRightBorder"
            dgvRow.Cells(1).Value = "None"
            dgvRow.Cells(2).Value = "RightBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            cbCell = New DataGridViewComboBoxCell
            cbCell.Items.AddRange("None", "Solid", "Dashed", "Dotted", "Double")
            dgvRow.Cells.Add(cbCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "PaperLeftBorder"
            dgvRow.Cells(1).Value = "None"
            dgvRow.Cells(2).Value = "LeftBorder"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            ' Header, footer and item heights are stored as Doubles, and their labels give the
            ' unit as mm.
            dgvRow.Cells(0).Value = "HeaderHeight(mm)"
            dgvRow.Cells(1).Value = 2.5
            dgvRow.Cells(2).Value = "HeaderHeight"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FooterHeight(mm)"
            dgvRow.Cells(1).Value = 2
            dgvRow.Cells(2).Value = "FooterHeight"

            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            txCell = New DataGridViewTextBoxCell
            dgvRow.Cells.Add(txCell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "ItemHeight(mm)"
            dgvRow.Cells(1).Value = 0.17
            dgvRow.Cells(2).Value = "ItemHeight"

            dgvSettings.Rows.Add(dgvRow)

            ' Each image row starts with the same blank image from the project resources, and its
            ' hidden key matches its label.
            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "BGImage"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "BGImage"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "HeaderImage"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "HeaderImage"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "BodyImage"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "BodyImage"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FooterImage"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "FooterImage"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "HImage1"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "HImage1"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "HImage2"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "HImage2"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "HImage3"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "HImage3"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "HImage4"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "HImage4"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FImage1"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "FImage1"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FImage2"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "FImage2"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FImage3"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "FImage3"
            dgvSettings.Rows.Add(dgvRow)

            dgvRow = New DataGridViewRow
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)
            imgcell = New DataGridViewImageCell
            dgvRow.Cells.Add(imgcell)
            dgvRow.Cells.Add(New DataGridViewTextBoxCell)

            dgvRow.Cells(0).Value = "FImage4"
            dgvRow.Cells(1).Value = My.Resources.ReportBlankBGImage
            dgvRow.Cells(2).Value = "FImage4"
            dgvSettings.Rows.Add(dgvRow)


        Catch ex As Exception
            ' An exception stops the remaining rows from being added; the form still opens with
            ' the rows built so far.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Ctrl+T restores a report text box's text from its Tag after the user confirms. There is no
    ''' Handles clause, so this runs only for controls it is attached to with AddHandler.
    ''' </summary>
    Private Sub ReportItemTextBox_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' And does not short-circuit here, but both tests are plain property reads, so the
            ' result matches AndAlso.
            If e.KeyCode = Keys.T And e.Control = True Then
                If TypeOf sender Is ReportTextBoxDCS Or TypeOf sender Is ReportItemTextBoxDCS Then
                    If MsgBox("This will reset the textbox content to its original state. All changes done will be lost. Are you sure to continue.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' sender is typed as Object, so Text and Tag are reached through late
                        ' binding; the type check above limits this to the two report text box
                        ' types.
                        sender.text = sender.tag
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Resizing or releasing the mouse on any one item box re-runs the full alignment, which can
    ''' move every box. Like the key handler, these need AddHandler to run.
    ''' </summary>
    Private Sub ReportItemTextBox_SizeChanged(sender As Object, e As EventArgs)
        AlignItemTextBox()
    End Sub

    Private Sub ReportItemTextBox_MouseUp(sender As Object, e As MouseEventArgs)
        AlignItemTextBox()
    End Sub

    ''' <summary>
    ''' Snaps item text boxes into two rows. The first row takes items whose Top falls within item
    ''' 0's height of the row top, packed left to right with no gaps. All remaining items go to a
    ''' second row just under item 0, each taking the Left and Width of a first-row box at or left
    ''' of it, so it lines up under that column.
    ''' </summary>
    Private Sub AlignItemTextBox()

        Try
            ' The result depends on this list's order. Position 0 sets the first row's top and
            ' height, and the order of lstDone decides which column a second-row item snaps to.
            Dim lst As List(Of ReportItemTextBoxDCS) = ReorderItemList()
            Dim dblLeft As Double = 0, dblTop As Double = 0, dblPrevTop As Double = 0, dblPrevHeight As Double = 0

            Dim lstDone As New List(Of ReportItemTextBoxDCS)
            If lst.Count > 0 Then
                dblLeft = -1
                ' The row top is item 0's Top capped at 0: a Top of 5 becomes 0, while -3 stays
                ' -3.
                dblTop = lst(0).Top
                If dblTop > 0 Then
                    dblTop = 0
                End If
                dblPrevHeight = lst(0).Height
                ' Order items On the top
                For i = 0 To lst.Count - 1
                    ' Example: item 0 has Top 5, Height 20, Left 10, Width 50, so the row top is 0
                    ' and items with Top up to 20 join. Item 0 moves to (10,0) and dblLeft becomes
                    ' 60. Item 1 (Top 12, Width 40) moves to (60,0) and dblLeft becomes 100. An
                    ' item with Top 30 waits for the second pass.
                    If lst(i).Top <= dblTop + dblPrevHeight Then
                        lst(i).Top = dblTop
                        ' dblLeft starts at -1 as a not-yet-set marker, so the first joining item
                        ' keeps its own Left as the row start; a negative Left is then clamped to
                        ' 0.
                        If dblLeft < 0 Then
                            dblLeft = lst(i).Left
                        End If
                        If dblLeft < 0 Then dblLeft = 0
                        lst(i).Left = dblLeft
                        dblLeft += lst(i).Width
                        lstDone.Add(lst(i))
                    End If
                Next
                Dim dblPrevWidth As Double = -1
                dblLeft = -1
                ' Item 0 is read after the first pass may have moved it; in the example the second
                ' row's Top is 0 + 20 + 1 = 21.
                dblPrevTop = lst(0).Top + lst(0).Height + 1
                For i = 0 To lst.Count - 1
                    ' First-row items now sit exactly at dblTop, so with non-negative heights this
                    ' picks only items that did not join the first row.
                    If lst(i).Top > dblTop Then
                        lst(i).Top = dblPrevTop

                        If dblLeft < 0 Then
                            dblLeft = lst(i).Left
                        End If
                        If dblLeft < 0 Then dblLeft = 0

                        ' Keeps the last first-row box, in lstDone order, whose repacked Left is
                        ' at or left of this item's Left. In the example an item at Left 70
                        ' matches both 10 and 60 and ends at (60,21) with width 40. If none
                        ' matches, the Left and Width carried from earlier iterations are used.
                        For Each lstI As ReportItemTextBoxDCS In lstDone
                            If lstI.Left <= lst(i).Left Then
                                dblLeft = lstI.Left
                                dblPrevWidth = lstI.Width
                            End If
                        Next

                        lst(i).Left = dblLeft
                        lst(i).Width = dblPrevWidth
                        ' This running total is overwritten whenever the scan above finds a match,
                        ' so it only affects a later item that matches no first-row box.
                        dblLeft += lst(i).Width

                    End If
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub pnlPageHeader_LocationChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Moving or resizing the header, or moving the body, re-stacks all three panels; body and
    ''' footer size changes do not trigger this.
    ''' </summary>
    Private Sub pnlPageHeader_LocationChanged1(sender As Object, e As EventArgs) Handles pnlPageHeader.LocationChanged
        AlignPanels()
    End Sub
    Private Sub pnlPageHeader_SizeChanged(sender As Object, e As EventArgs) Handles pnlPageHeader.SizeChanged
        AlignPanels()
    End Sub
    ''' <summary>
    ''' Places the header at (1,1), the body directly beneath it and the footer beneath the body,
    ''' gives all three one common width, and positions pnlMain just below the ruler.
    ''' </summary>
    Private Sub AlignPanels()
        Try
            ' Location and size events can fire while the form is still being built; waiting for
            ' the window handle keeps this from running before the panels and the grid are ready.
            If Not Me.IsHandleCreated Then
                Exit Sub
            End If
            pnlPageHeader.Left = 1
            pnlBody.Left = 1
            pnlPageFooter.Left = 1

            pnlPageHeader.Top = 1

            ' Setting these positions raises LocationChanged again, which calls this method
            ' recursively. The nested call assigns the same values, and a Control raises no
            ' LocationChanged when its position does not change, so the recursion stops there.
            pnlBody.Top = pnlPageHeader.Top + pnlPageHeader.Height

            pnlPageFooter.Top = pnlBody.Top + pnlBody.Height

            ' PageWidth minus LeftMargin minus RightMargin, times 72, rounded to Integer; the
            ' defaults give (8 - 0.5 - 0.5) * 72 = 504. If the rows are missing or a Value cell is
            ' empty, the lookup or ToString throws and the catch shows the message.
            Dim intPaperWidth As Integer = ((Val(dgvSettings.Item(1, 1).Value.ToString) - Val(dgvSettings.Item(1, 2).Value.ToString) - Val(dgvSettings.Item(1, 3).Value.ToString))) * 72

            pnlMain.Top = lblRuler.Top + lblRuler.Height + 2
            ' The panels are one third wider than that figure and pnlMain is two pixels wider
            ' again: 504 + 504 / 3 = 672 for the panels and 674 for pnlMain. The / operator yields
            ' a Double, which is rounded back to Integer on assignment.
            pnlMain.Width = intPaperWidth + intPaperWidth / 3 + 2
            pnlPageHeader.Width = intPaperWidth + intPaperWidth / 3
            pnlBody.Width = intPaperWidth + intPaperWidth / 3
            pnlPageFooter.Width = intPaperWidth + intPaperWidth / 3
        Catch ex As Exception
            ' " Designer" is appended so these errors can be told apart from the other message
            ' boxes on this form.
            MsgBox(ex.Message & " Designer")
        End Try
    End Sub

    Private Sub pnlBody_LocationChanged(sender As Object, e As EventArgs) Handles pnlBody.LocationChanged
        AlignPanels()
    End Sub

End Class
