''' <summary>
''' The batch modes of an item (tblItemMaster.BatchMode holds the mode's name). The names are
''' constants and the selected mode is shared, so they can be read through a variable of this type
''' that was never assigned (frmItemMaster and clsItem declare one without New).
''' </summary>
Public Class clsBatchModes
    Public Const NormalItem As String = "Normal Item Single Barcode"
    Public Const BoardRateProductSingleBarcode As String = "BoardRate Product Single Barcode"
    Public Const BatchWithSingleMRP As String = "Batch With Single MRP"
    Public Const BatchWithMultiMRP As String = "Batch With Multi MRP"
    Public Const BatchWithMultiMRPExpiry As String = "Batch With Multi MRP & Expiry"
    Public Const UnitConversionMultiBarcode As String = "Unit Conversion Multi Barcode"
    Public Const FormatedBoard As String = "Formated Board"

    Public Shared Property SelectedBatchMode As String = NormalItem

    ''' <summary>
    ''' The selected mode's number, as the item master lists the modes: 0 to 6 in the order above,
    ''' -1 for a name that is none of them.
    ''' </summary>
    Public Shared ReadOnly Property SelectedBatchModeID As Integer
        Get
            Return Array.IndexOf(New String() {NormalItem, BoardRateProductSingleBarcode, BatchWithSingleMRP, BatchWithMultiMRP,
                                               BatchWithMultiMRPExpiry, UnitConversionMultiBarcode, FormatedBoard}, SelectedBatchMode)
        End Get
    End Property
End Class
