' Prints the grid through its own PrintDocument, which the caller shows or prints. BeginPrint
' resets the row cursor mNextRow. Each PrintPage call draws the sub-title, the title and a header
' row of the visible columns, then as many grid rows as fit, starting at mNextRow. It sets
' HasMorePages while rows remain, so the printing system keeps calling PrintPage and each page
' carries on where the last one stopped. Column widths are scaled so that the visible columns
' together fill the margin width.
Imports System.Drawing.Printing

''' <summary>
''' Prints the visible columns of a grid, page after page, under a title and a sub-title (the
''' Print button of frmAccountsDisplay shows its PrintDocument in the window's preview dialog).
''' </summary>
Public Class DataGridPrinter
    Private ReadOnly mGrid As DataGridView
    Private ReadOnly mTitle As String
    Private ReadOnly mSubTitle As String
    Private mNextRow As Integer
    ''' <summary>
    ''' The caller gives this document to a print or preview dialog; printing it raises the
    ''' BeginPrint and PrintPage handlers wired up in the constructor.
    ''' </summary>
    Public ReadOnly Property PrintDocument As New PrintDocument

    Public Sub New(ByVal Grid As DataGridView, ByVal Title As String, Optional ByVal SubTitle As String = "")
        mGrid = Grid
        mTitle = Title
        mSubTitle = SubTitle
        ' Resetting on BeginPrint lets the same document be previewed and then printed; without it
        ' a second run would start after the last row and print headers only.
        AddHandler PrintDocument.BeginPrint, Sub(s, e) mNextRow = 0
        AddHandler PrintDocument.PrintPage, AddressOf PrintPage
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim area As Rectangle = e.MarginBounds
        Dim cols As New List(Of DataGridViewColumn)
        Dim totalWidth As Integer = 0
        For Each c As DataGridViewColumn In mGrid.Columns
            If c.Visible Then
                cols.Add(c)
                totalWidth += c.Width
            End If
        Next
        ' With no visible columns, or only zero-width ones, nothing is drawn and HasMorePages
        ' stays False; this check also keeps the width share below from dividing by zero.
        If cols.Count = 0 OrElse totalWidth = 0 Then Exit Sub
        Using fntTitle As New Font(mGrid.Font.FontFamily, 12, FontStyle.Bold), fntHead As New Font(mGrid.Font.FontFamily, 8, FontStyle.Bold), fnt As New Font(mGrid.Font.FontFamily, 8)
            Dim y As Single = area.Top
            e.Graphics.DrawString(mSubTitle, fnt, Brushes.Black, area.Left, y)
            y += fnt.GetHeight(e.Graphics)
            e.Graphics.DrawString(mTitle, fntTitle, Brushes.Black, area.Left, y)
            y += fntTitle.GetHeight(e.Graphics) + 4
            Dim lineHeight As Single = fnt.GetHeight(e.Graphics) + 4
            ' Each column gets its share of the printable width.
            Dim widths(cols.Count - 1) As Single
            For i As Integer = 0 To cols.Count - 1
                ' For example, a margin width of 650 and visible columns of 100, 200 and 100
                ' (total 400) give printed widths of 162.5, 325 and 162.5.
                widths(i) = CSng(area.Width * cols(i).Width / totalWidth)
            Next
            Dim x As Single = area.Left
            For i As Integer = 0 To cols.Count - 1
                DrawCell(e.Graphics, cols(i).HeaderText, fntHead, x, y, widths(i), lineHeight, cols(i).DefaultCellStyle.Alignment)
                x += widths(i)
            Next
            y += lineHeight
            e.Graphics.DrawLine(Pens.Black, area.Left, y, area.Right, y)
            ' A row is drawn only if its whole line height fits above the bottom margin; rows that
            ' do not fit are left for the next page.
            Do While mNextRow < mGrid.Rows.Count AndAlso y + lineHeight <= area.Bottom
                Dim row As DataGridViewRow = mGrid.Rows(mNextRow)
                ' The grid's new-row placeholder is not drawn, but mNextRow still moves past it.
                If Not row.IsNewRow Then
                    x = area.Left
                    For i As Integer = 0 To cols.Count - 1
                        Dim v As Object = row.Cells(cols(i).Index).FormattedValue
                        DrawCell(e.Graphics, If(v Is Nothing, "", v.ToString), fnt, x, y, widths(i), lineHeight, cols(i).DefaultCellStyle.Alignment)
                        x += widths(i)
                    Next
                    y += lineHeight
                End If
                mNextRow += 1
            Loop
        End Using
        ' Set after the loop, so it is True exactly when rows remain for another page.
        e.HasMorePages = mNextRow < mGrid.Rows.Count
    End Sub

    Private Shared Sub DrawCell(g As Graphics, text As String, fnt As Font, x As Single, y As Single, w As Single, h As Single, align As DataGridViewContentAlignment)
        Using sf As New StringFormat(StringFormatFlags.NoWrap)
            sf.Trimming = StringTrimming.EllipsisCharacter
            Select Case align
                ' Right and centre alignments of the column's default style map to Far and Center;
                ' every other alignment keeps the default near alignment.
                Case DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.BottomRight
                    sf.Alignment = StringAlignment.Far
                Case DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.BottomCenter
                    sf.Alignment = StringAlignment.Center
            End Select
            ' The text is inset 2 units on each side, kept to one line and cut with an ellipsis
            ' when it is wider than the cell.
            g.DrawString(text, fnt, Brushes.Black, New RectangleF(x + 2, y + 2, w - 4, h), sf)
        End Using
    End Sub
End Class
