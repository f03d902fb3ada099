Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

End Class
