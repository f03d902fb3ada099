''' <summary>
''' The data set the report viewer and the offers window hold for report design: tblSales carries the
''' columns of the sales print query (the DSSales fields of the reports) and tblImageData the report
''' images (the DSImages fields). The windows only clear it; the rows they print come from sqlControl.
''' </summary>
<System.ComponentModel.DesignerCategory("code"), System.ComponentModel.ToolboxItem(True)>
Partial Public Class IBizERPDemo36DataSet
    Inherits DataSet

    Private ReadOnly mtblSales As DataTable
    Private ReadOnly mtblImageData As DataTable

    Public Sub New()
        MyBase.New("IBizERPDemo36DataSet")
        mtblSales = Tables.Add("tblSales")
        For Each Col As String In {"SlNo", "InvID"}
            mtblSales.Columns.Add(Col, GetType(Integer))
        Next
        For Each Col As String In {"HSNcode", "ItemCode", "ItemName", "ItemNameUniCode", "ItemCodeUniCode", "BatchCode", "Category", "MnfName", "Unit"}
            mtblSales.Columns.Add(Col, GetType(String))
        Next
        mtblSales.Columns.Add("Expiry", GetType(Date))
        For Each Col As String In {"Qty", "Free", "Rate", "TaxPer", "TaxAmount", "Discount", "MRP", "ItemDiscountPer", "ITaxableAmount", "INetAmount", "CGSTTaxPer", "CGSTTaxAmt", "SGSTTaxPer", "SGSTTaxAmt", "IGSTTaxPer", "IGSTTaxAmt", "iRateDiscPer", "iRateDiscount"}
            mtblSales.Columns.Add(Col, GetType(Decimal))
        Next
        mtblImageData = Tables.Add("tblImageData")
        For Each Col As String In {"BGImage", "HeaderImage", "FooterImage", "BodyImage", "HImage1", "HImage2", "HImage3", "HImage4", "FImage1", "FImage2", "FImage3", "FImage4"}
            mtblImageData.Columns.Add(Col, GetType(Byte()))
        Next
    End Sub

    Public ReadOnly Property tblSales As DataTable
        Get
            Return mtblSales
        End Get
    End Property

    Public ReadOnly Property tblImageData As DataTable
        Get
            Return mtblImageData
        End Get
    End Property
End Class

Namespace IBizERPDemo36DataSetTableAdapters

    ''' <summary>Adapter of tblSales as the designers place it; nothing fills through it.</summary>
    <System.ComponentModel.DesignerCategory("code"), System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tblSalesTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True
    End Class

    ''' <summary>Adapter of tblImageData as the designers place it; nothing fills through it.</summary>
    <System.ComponentModel.DesignerCategory("code"), System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tblImageDataTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True
    End Class
End Namespace
