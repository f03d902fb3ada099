' Builds and styles the explorer's menu grid and routes key presses on the form. The load handler
' sets the starting colours and tags the grid and name label "Main". FillExplorerMenuArrayToGrid
' then rebuilds the grid from a string array and replaces the grid tag with "True" or "False" to
' record the menu kind. VScrollBarVisible lets the fill narrow the text column when a vertical
' scroll bar shows.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar

Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after a full rebuild; if an error other than 381 occurs, it shows a message and
    ''' exits without setting a result. Each non-empty entry becomes one row: the visible cell shows
    ''' the text, and the hidden second cell holds an id. In trans mode that id is the numeric value
    ''' of gStrTransMenuID at the same index; otherwise it is the text itself.
    ''' </summary>
    Private Function FillExplorerMenuArrayToGrid(ByVal strMenu() As String, Optional ByVal iSelIndex As Integer = 0, _
                                                 Optional ByVal blnTransmenu As Boolean = False)
        On Error GoTo L0
        Dim c As Integer, e As Integer
        Dim dg As DataGridViewTextBoxColumn
        Dim db As DataGridViewButtonColumn
        Dim li As Long

        Cursor = Cursors.WaitCursor
        ' Stores "True" or "False", overwriting the "Main" tag set at load.
        DGVExplorer.Tag = blnTransmenu.ToString
        DGVExplorer.Refresh()
        DGVExplorer.BackgroundColor = My.Settings.MyBGColor
        DGVExplorer.ForeColor = My.Settings.MyBGFontColor
        DGVExplorer.DefaultCellStyle.BackColor = My.Settings.MyBGColor
        DGVExplorer.DefaultCellStyle.ForeColor = My.Settings.MyBGFontColor
        DGVExplorer.EnableHeadersVisualStyles = False
        DGVExplorer.ColumnHeadersVisible = False
        DGVExplorer.RowHeadersVisible = False
        DGVExplorer.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        DGVExplorer.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor

        DGVExplorer.DefaultCellStyle.SelectionBackColor = getdarkColor(My.Settings.MyBGColor)
        DGVExplorer.DefaultCellStyle.SelectionForeColor = Color.Purple
        DGVExplorer.Font = New Font(My.Settings.FontName, CSng(My.Settings.FontSize), FontStyle.Bold)
        DGVExplorer.ColumnHeadersDefaultCellStyle.ForeColor = Color.DarkGray
        dg = New DataGridViewTextBoxColumn
        ' Columns are cleared and re-added on every call, so column 0 is always the visible text
        ' column and column 1 the hidden id column.
        DGVExplorer.Columns.Clear()
        DGVExplorer.Columns.Add(dg)
        db = New DataGridViewButtonColumn
        db.Width = db.MinimumWidth
        db.Visible = False
        DGVExplorer.Columns.Add(db)
        DGVExplorer.DataSource = Nothing
        DGVExplorer.Rows.Clear()
        dg.HeaderText = "MAIN MENU"
        ' Minimum row height, in pixels, given to every added row.
        e = 34
        DGVExplorer.Columns(0).Width = DGVExplorer.Width - 4
        DGVExplorer.AllowUserToAddRows = True
        ' li counts rows actually added, separately from c, because empty entries are skipped; for
        ' entries "A", "", "B" at c = 0, 1, 2 the rows land at li = 0 and 1.
        li = 0
        For c = 0 To UBound(strMenu) - 1
            If strMenu(c) <> "" Then
                If blnTransmenu = True Then
                    ' Val keeps only the leading number of the id string, so "12x" becomes "12"
                    ' and a non-numeric id becomes "0".
                    DGVExplorer.Rows.Add(New String() {strMenu(c), CStr(Val(gStrTransMenuID(c)))})
                    DGVExplorer.Rows.Item(li).MinimumHeight = e
                    li = li + 1
                Else
                    DGVExplorer.Rows.Add(New String() {strMenu(c), strMenu(c)})
                    DGVExplorer.Rows.Item(li).MinimumHeight = e
                    li = li + 1
                End If
            End If
        Next
        ' Narrows the text column further so its right edge is not covered by the scroll bar.
        If VScrollBarVisible = True Then
            DGVExplorer.Columns(0).Width = DGVExplorer.Width - 21
        End If
        DGVExplorer.AllowUserToAddRows = False
        FillExplorerMenuArrayToGrid = True

        Cursor = Cursors.Default
        Exit Function
L0:
        ' Error 381 skips only the failing statement and lets the fill continue.
        If Err.Number = 381 Then Resume Next
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Cursor = Cursors.Default
        Exit Function
        Resume
    End Function

    ''' <summary>
    ''' Returns the Visible state of the first VScrollBar among the grid's child controls, or False
    ''' when there is none or the search throws.
    ''' </summary>
    Private Function VScrollBarVisible() As Boolean
        Try
            Dim cntr As New Control
            For Each cntr In DGVExplorer.Controls
                If cntr.GetType Is GetType(VScrollBar) Then
                    If cntr.Visible = True Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return False
    End Function

    Private Sub frmExplorer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Keys typed into the search box are left alone rather than redirected.
            If Me.ActiveControl.Name = txtSearch.Name Then
                Exit Sub
            End If
            If e.Control And e.KeyCode = Keys.S Then
            End If
            ' Escape reuses the trans button handler and then refocuses the grid; Enter does
            ' nothing, and any other key moves focus to the search box.
            If e.KeyCode = Keys.Escape Then
                btnShowtrans_Click(sender, e)
                DGVExplorer.Focus()
            ElseIf e.KeyCode = Keys.Enter Then

            Else
                txtSearch.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the starting look; FillExplorerMenuArrayToGrid later replaces the grid colours, font
    ''' and tag.
    ''' </summary>
    Private Sub frmexplorer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor
            Icon = frmMDIParent.Icon
            DGVExplorer.BackgroundColor = My.Settings.MyContrastColor
            DGVExplorer.Font = New Font(My.Settings.FontName, CSng(My.Settings.FontSize), FontStyle.Regular)
            Me.BackColor = My.Settings.MyBGColor
            Me.TableLayoutPanel1.BackColor = Me.BackColor
            With Me.DGVExplorer.DefaultCellStyle
                .ForeColor = Color.Black
                .BackColor = My.Settings.MyContrastColor
                .SelectionForeColor = Color.Black
                .SelectionBackColor = Me.BackColor
            End With

            Me.tlpSearch.BackColor = My.Settings.MyBgColorDark
            Me.DGVExplorer.Tag = "Main"
            Me.lblName.Tag = "Main"
            Me.lblName.Text = My.Settings.SubCodeName
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
