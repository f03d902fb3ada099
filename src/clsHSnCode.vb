''' <summary>
''' HSN code of an item as carried in a voucher exported to JSON (clstransactionStockJournal): the
''' tblHSNCode row with its primary tax class.
''' </summary>
Public Class clsHSnCode
    Public Property HSNID As Decimal
    Public Property HSNCODE As String
    Public Property HSNDECRIPTION As String
    Public Property TaxClassID As Decimal
    Public Property StockOrService As String
    Public Property TaxClassID1 As Decimal
    Public Property TaxClassID2 As Decimal
    Public Property TaxClassID3 As Decimal
    Public Property TaxClassID4 As Decimal
    Public Property ValueStartSB1 As Double
    Public Property ValueStartSB2 As Double
    Public Property ValueStartSB3 As Double
    Public Property ValueStartSB4 As Double
    Public Property ValueEndSB1 As Double
    Public Property ValueEndSB2 As Double
    Public Property ValueEndSB3 As Double
    Public Property ValueEndSB4 As Double
    Public Property blnSlabSystem As Decimal
    Public Property slabtaxString As String
    Public Property HSNCODEUnique As String
    Public Property NoofTaxClass As Decimal
    Public Property TaxClass As clstaxClass
End Class
