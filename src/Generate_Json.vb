''' <summary>
''' Plain data classes shaped for JSON output: a root record holding two strings, two Doubles, lists
''' of B2b and B2cs rows and an Hsn value, plus an item-detail row of amounts and an integer rate.
''' </summary>
Public Class clsCDKeys

End Class

Public Class Rootobject
    Public Property gstin As String
    Public Property fp As String
    Public Property gt As Double
    Public Property cur_gt As Double
    ''' <summary>
    ''' These are fields, not properties, and are never initialized, so they stay Nothing until
    ''' assigned.
    ''' </summary>
    Public b2b As System.Collections.Generic.List(Of B2b)
    Public b2cs As System.Collections.Generic.List(Of B2cs)
    Public Hsn As Hsn
End Class


Public Class Itm_Det
    Public txval As Double
    Public rt As Integer
    Public camt As Double
    Public samt As Double
    Public csamt As Double
End Class
