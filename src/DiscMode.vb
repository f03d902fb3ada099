''' <summary>
''' How a sales rate is worked out from its percentage (tblItemStock.DiscMode, the index of the
''' item master's rate-basis list: "PRate (+)", "PRate Incl Tax", "MRP (-)", "PRate Excl Tax").
''' </summary>
Public Enum DiscMode
    CalculatedOnMRP = 0
    CalculatedOnRate = 1
    CalculatedOnSRate1 = 2
    CalculatedOnTaxExclRate = 3
End Enum
