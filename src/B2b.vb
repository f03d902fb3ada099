''' <summary>
''' The b2b section of the GSTR-1 return JSON (Rootobject.b2b, Generate_Json.vb): the invoices to
''' one registered recipient. frmTaxReport's JSON button fills it from the B2B grid.
''' </summary>
Public Class B2b
    Public ctin As String
    Public inv As List(Of Invoice)

    ''' <summary>One invoice: number, date (dd-mm-yyyy), value, place of supply, reverse charge, type.</summary>
    Public Class Invoice
        Public inum As String
        Public idt As String
        Public val As Double
        Public pos As String
        Public rchrg As String
        Public inv_typ As String
        Public itms As List(Of Item)
    End Class

    ''' <summary>One rate of an invoice.</summary>
    Public Class Item
        Public num As Integer
        Public itm_det As Itm_Det
    End Class
End Class

''' <summary>
''' Integrated tax of an inter-state line, beside the central and state tax of Generate_Json.vb.
''' </summary>
Partial Public Class Itm_Det
    Public iamt As Double
End Class
