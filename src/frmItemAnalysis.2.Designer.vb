Partial Class frmItemAnalysis
    Inherits System.Windows.Forms.Form

End Class
