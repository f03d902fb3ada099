' Declares an empty frmNewSales class; the DCSCustomControls import lets that namespace's types be
' used unqualified.
Imports DCSCustomControls
Public Class frmNewSales
End Class
