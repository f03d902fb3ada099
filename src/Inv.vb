Public Class ItmDet
  Public Property txval As Double
  ''' <summary>
  ''' Holds whole numbers only, so a fractional value cannot be stored.
  ''' </summary>
  Public Property rt As Integer

  Public Property camt As Double
  Public Property samt As Double
  Public Property csamt As Double
End Class

Public Class Itm
  Public Property num As Integer
  Public Property itm_det As ItmDet
End Class
Public Class Inv
  Public Property inum As String
  Public Property idt As String
  Public Property val As Double
  Public Property pos As String
  Public Property rchrg As String
  ''' <summary>
  ''' This is Nothing until a list is assigned, so adding to a new Inv throws.
  ''' </summary>
  Public Property itms As List(Of Itm)
  Public Property inv_typ As String
End Class
