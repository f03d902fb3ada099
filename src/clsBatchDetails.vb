''' <summary>
''' One stock batch (tblItemStock row) of an item: its rates and how the sales rates are worked out.
''' </summary>
Public Class clsBatchDetails
    Public Property blnEditMode As Boolean
    Public Property ItemStockGroupID As Decimal
    Public Property ItemStockID As Decimal
    Public Property BatchCode As String
    Public Property MRP As Single
    Public Property Prate As Single
    Public Property Srate1 As Single
    Public Property Srate2 As Single
    Public Property Srate3 As Single
    Public Property Srate4 As Single
    Public Property Srate5 As Single
    Public Property DiscMode As Decimal
    Public Property Srate1Per As Single
    Public Property Srate2Per As Single
    Public Property Srate3Per As Single
    Public Property Srate4Per As Single
    Public Property Srate5Per As Single

    Public Sub New(ByVal blnEditMode As Boolean, ByVal ItemStockGroupID As Decimal, ByVal ItemStockID As Decimal, ByVal BatchCode As String,
                   ByVal MRP As Single, ByVal Prate As Single, ByVal Srate1 As Single, ByVal Srate2 As Single, ByVal Srate3 As Single,
                   ByVal Srate4 As Single, ByVal Srate5 As Single, ByVal DiscMode As Decimal, ByVal Srate1Per As Single, ByVal Srate2Per As Single,
                   ByVal Srate3Per As Single, ByVal Srate4Per As Single, ByVal Srate5Per As Single)
        Me.blnEditMode = blnEditMode
        Me.ItemStockGroupID = ItemStockGroupID
        Me.ItemStockID = ItemStockID
        Me.BatchCode = BatchCode
        Me.MRP = MRP
        Me.Prate = Prate
        Me.Srate1 = Srate1
        Me.Srate2 = Srate2
        Me.Srate3 = Srate3
        Me.Srate4 = Srate4
        Me.Srate5 = Srate5
        Me.DiscMode = DiscMode
        Me.Srate1Per = Srate1Per
        Me.Srate2Per = Srate2Per
        Me.Srate3Per = Srate3Per
        Me.Srate4Per = Srate4Per
        Me.Srate5Per = Srate5Per
    End Sub
End Class
