''' <summary>
''' Numbers of the finished-goods totals in the repacking window's calculation grid (the field
''' numbers its AddField calls give: quantity 1, taxable 10, tax 16, GST 19).
''' </summary>
Public Enum e_Calculationfields
    CalFld_qty = 1
    CalFld_taxable = 10
    CalFld_tax = 16
    CalFld_CGSTAmt = 19
End Enum
