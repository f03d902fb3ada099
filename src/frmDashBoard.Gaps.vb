' Adds a clickable logo picture box, zoomed to fill column 0, row 17 of the left button table,
' after the designer controls exist.
Partial Class frmDashBoard

    Friend WithEvents picKeralaBiz As System.Windows.Forms.PictureBox

    Public Sub New()
        InitializeComponent()
        picKeralaBiz = New PictureBox With {.Name = "picKeralaBiz", .Dock = DockStyle.Fill, .Image = My.Resources.logobiz, .SizeMode = PictureBoxSizeMode.Zoom, .Cursor = Cursors.Hand}
        tlpLeftButton.Controls.Add(picKeralaBiz, 0, 17)
    End Sub

End Class
