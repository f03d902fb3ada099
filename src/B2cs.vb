''' <summary>
''' The b2cs section of the GSTR-1 return JSON (Rootobject.b2cs, Generate_Json.vb): small sales to
''' consumers by state and rate. frmTaxReport's JSON button fills it from the B2CS grid.
''' </summary>
Public Class B2cs
    Public sply_ty As String
    Public rt As Double
    Public typ As String
    Public pos As String
    Public txval As Double
    Public iamt As Double
    Public camt As Double
    Public samt As Double
    Public csamt As Double
End Class
