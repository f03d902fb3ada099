Partial Class frmDashBoard

    Friend WithEvents picKeralaBiz As System.Windows.Forms.PictureBox

End Class
