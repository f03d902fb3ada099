''' <summary>
''' The hsn section of the GSTR-1 return JSON (Rootobject.Hsn, Generate_Json.vb): the HSN-wise
''' summary. frmTaxReport's JSON button fills it from the HSN grid.
''' </summary>
Public Class Hsn
    Public data As List(Of HsnData)

    Public Class HsnData
        Public num As Integer
        Public hsn_sc As String
        Public desc As String
        Public uqc As String
        Public qty As Double
        Public val As Double
        Public rt As Double
        Public txval As Double
        Public iamt As Double
        Public camt As Double
        Public samt As Double
        Public csamt As Double
    End Class
End Class
