''' <summary>
''' A color picker form that keeps the chosen color as MYColor's BackColor and shows its red, green
''' and blue parts in three text boxes. Every way of choosing sets MYColor.BackColor first and then
''' calls Color_Click to refresh the boxes: a click or color change on either color panel, a mouse
''' click that opens a ColorDialog, and the public SHOWwITHcOLOR. The save button only hides the
''' form, so the instance and its color remain, while the close button disposes it.
''' </summary>
Public Class frmColorPallete

    ''' <summary>
    ''' Only sets the color and refreshes the text boxes, and showing the form is left to the
    ''' caller.
    ''' </summary>
    Public Sub SHOWwITHcOLOR(ByVal DIFFCOLOR As Color)

        MYColor.BackColor = DIFFCOLOR
        Call Color_Click(Nothing, Nothing)
        Exit Sub
    End Sub

    Private Sub ColorPanel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPanel1.Click
        MYColor.BackColor = ColorPanel1.Color
        Call Color_Click(Nothing, Nothing)

    End Sub
    Private Sub ColorPanel1_ColorChanged(ByVal sender As Object, ByVal e As PJLControls.ColorChangedEventArgs) Handles ColorPanel1.ColorChanged
        MYColor.BackColor = ColorPanel1.Color
        Call Color_Click(Nothing, Nothing)
        Exit Sub
    End Sub
    Private Sub ColorPanel1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPanel1.Load

    End Sub
    Private Sub ColorPanel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPanel2.Click
        MYColor.BackColor = ColorPanel2.Color
        Call Color_Click(Nothing, Nothing)

    End Sub
    Private Sub ColorPanel2_ColorChanged(ByVal sender As Object, ByVal e As PJLControls.ColorChangedEventArgs) Handles ColorPanel2.ColorChanged
        MYColor.BackColor = ColorPanel2.Color
        Call Color_Click(Nothing, Nothing)
        Exit Sub
    End Sub
    Private Sub ColorPanel2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPanel2.Load

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Me.Hide()
        Me.Visible = False
        Exit Sub
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
        Me.Dispose()

        Exit Sub
    End Sub
    Private Sub Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MYColor.Click


        ' Each component is a byte from 0 to 255 and becomes a string implicitly, so pure red
        ' gives "255", "0" and "0".
        TXTr.Text = MYColor.BackColor.R
        TXTg.Text = MYColor.BackColor.G
        TXTB.Text = MYColor.BackColor.B

        Exit Sub
    End Sub

    Private Sub MYColor_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MYColor.MouseClick

        Try
            Dim objColor As New ColorDialog
            objColor.AllowFullOpen = True
            objColor.ShowHelp = True
            objColor.Color = MYColor.BackColor
            objColor.SolidColorOnly = False
            ' The result is not checked, and on Cancel the dialog keeps the color set above, so
            ' MYColor stays unchanged.
            objColor.ShowDialog()
            MYColor.BackColor = objColor.Color
            Call Color_Click(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmColorPallete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
