''' <summary>
''' Type of frmAccountsDisplay's GridPrinter field; the window declares the field and uses no member
''' of it.
''' </summary>
Public Class DataGridPrinter
End Class
