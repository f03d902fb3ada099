Partial Module mdlMain
    ''' <summary>
    ''' Tax modes. Exempt to GSTTax are tblTaxMode.CalculationID values (the windows compare the tax
    ''' mode list's ItemDataString): 0 no tax, 1 tax without GST parts (VAT), 2 GST. Inclusive,
    ''' Extra and Extra_IGST are tblTaxMode.TaxModeID values (compared with ItemData).
    ''' </summary>
    Public Enum TaxMode
        Exempt = 0
        Nil = 0
        TaxNA = 0
        NonTaxable = 1
        State = 1
        TaxExempt = 1
        Taxable = 2
        Local = 2
        GSTTax = 2
        Inclusive = 1
        Extra = 2
        Extra_IGST = 3
    End Enum

    ''' <summary>
    ''' Type of MyApplication.CsViewType: parent voucher types (tblVchType.ParentID) by party side.
    ''' Numbers from 2000 on have no voucher type in the database.
    ''' </summary>
    Public Enum enumCsViewType
        Sales = 1
        Purchase = 2
        Sales_Return = 3
        Purchase_Return = 4
        Sales_Order = 14
        Purchase_Order = 15
        Sales_Estimate = 18
        Purchase_Estimate = 2901
        Credit_Note = 2902
        Debit_Note = 2903
    End Enum
End Module
