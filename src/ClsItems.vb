''' <summary>
''' Holds one item record as a flat set of get/set properties, each reading and writing only its own
''' private field, with no validation, rounding or cross-field checks. The class has no methods and
''' no shared state, so properties can be assigned in any order. Until a value is assigned, String
''' members read Nothing, Integer and Double members read 0, and Date members read Date.MinValue.
''' Related pairs such as the category ID and category name are stored separately and never kept in
''' step here; the caller must set both consistently.
''' </summary>
Public Class ClsItems
    Private m_ItemID As Integer
    Public Property ItemID() As Integer
        Get
            Return m_ItemID
        End Get
        Set(ByVal value As Integer)
            m_ItemID = value
        End Set
    End Property


    ''' <summary>
    ''' Stored as String rather than a number, so a code such as "0012" keeps its leading zeros;
    ''' ItemID is the numeric identifier.
    ''' </summary>
    Private m_ItemCode As String
    Public Property ItemCode() As String
        Get
            Return m_ItemCode
        End Get
        Set(ByVal value As String)
            m_ItemCode = value
        End Set
    End Property


    Private m_ItemName As String
    Public Property ItemName() As String
        Get
            Return m_ItemName
        End Get
        Set(ByVal value As String)
            m_ItemName = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the Category name property further down; changing one never updates the
    ''' other.
    ''' </summary>
    Private m_CategoryID As Integer
    Public Property CategoryID() As Integer
        Get
            Return m_CategoryID
        End Get
        Set(ByVal value As Integer)
            m_CategoryID = value
        End Set
    End Property

    Private m_Description As String
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal value As String)
            m_Description = value
        End Set
    End Property
    Private m_UPC As String
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            m_UPC = value
        End Set
    End Property
    Private m_HSNCODE As String
    Public Property HSNCODE() As String
        Get
            Return m_HSNCODE
        End Get
        Set(ByVal value As String)
            m_HSNCODE = value
        End Set
    End Property
    ''' <summary>
    ''' Typed Integer, not Boolean, so the setter accepts any integer; nothing in this class limits
    ''' the stored value to 0 and 1.
    ''' </summary>
    Private m_RateInclusive As Integer
    Public Property RateInclusive() As Integer
        Get
            Return m_RateInclusive
        End Get
        Set(ByVal value As Integer)
            m_RateInclusive = value
        End Set
    End Property
    Private m_RateInclusivePurchase As Integer
    Public Property RateInclusivePurchase() As Integer
        Get
            Return m_RateInclusivePurchase
        End Get
        Set(ByVal value As Integer)
            m_RateInclusivePurchase = value
        End Set
    End Property
    ''' <summary>
    ''' Also an Integer despite its prefix, so any integer value is stored as given.
    ''' </summary>
    Private m_blnCessOnTax As Integer
    Public Property blnCessOnTax() As Integer
        Get
            Return m_blnCessOnTax
        End Get
        Set(ByVal value As Integer)
            m_blnCessOnTax = value
        End Set
    End Property

    ''' <summary>
    ''' The tax rates are plain Doubles with no range check, so 9 and 0.09 are both accepted
    ''' unchanged; the scale must follow whatever convention the callers use.
    ''' </summary>
    Private m_CGSTTaxPer As Double
    Public Property CGSTTaxPer() As Double
        Get
            Return m_CGSTTaxPer
        End Get
        Set(ByVal value As Double)
            m_CGSTTaxPer = value
        End Set
    End Property
    Private m_SGSTTaxPer As Double
    Public Property SGSTTaxPer() As Double
        Get
            Return m_SGSTTaxPer
        End Get
        Set(ByVal value As Double)
            m_SGSTTaxPer = value
        End Set
    End Property
    Private m_IGSTTaxPer As Double
    Public Property IGSTTaxPer() As Double
        Get
            Return m_IGSTTaxPer
        End Get
        Set(ByVal value As Double)
            m_IGSTTaxPer = value
        End Set
    End Property
    Private m_VAT As Double
    Public Property VAT() As Double
        Get
            Return m_VAT
        End Get
        Set(ByVal value As Double)
            m_VAT = value
        End Set
    End Property
    Private m_FloodCessPer As Double
    Public Property FloodCessPer() As Double
        Get
            Return m_FloodCessPer
        End Get
        Set(ByVal value As Double)
            m_FloodCessPer = value
        End Set
    End Property

    Private m_PGName As String
    Public Property PGName() As String
        Get
            Return m_PGName
        End Get
        Set(ByVal value As String)
            m_PGName = value
        End Set
    End Property

    Private m_UnitName As String
    Public Property UnitName() As String
        Get
            Return m_UnitName
        End Get
        Set(ByVal value As String)
            m_UnitName = value
        End Set
    End Property
    ''' <summary>
    ''' Kept separately from UnitName; setting one leaves the other unchanged.
    ''' </summary>
    Private m_DefaultUnitName As String
    Public Property DefaultUnitName() As String
        Get
            Return m_DefaultUnitName
        End Get
        Set(ByVal value As String)
            m_DefaultUnitName = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a category name as text alongside CategoryID; the two can disagree if only one is
    ''' assigned.
    ''' </summary>
    Private m_Category As String
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property
    ''' <summary>
    ''' The manufacturer ID and MnfName below are separate fields with no link enforced between
    ''' them.
    ''' </summary>
    Private m_MnfID As Integer
    Public Property MnfID() As Integer
        Get
            Return m_MnfID
        End Get
        Set(ByVal value As Integer)
            m_MnfID = value
        End Set
    End Property

    Private m_MnfName As String
    Public Property MnfName() As String
        Get
            Return m_MnfName
        End Get
        Set(ByVal value As String)
            m_MnfName = value
        End Set
    End Property
    ''' <summary>
    ''' With no As clause this property is typed Object, while its field is Integer. Each assignment
    ''' is converted implicitly: "3" becomes 3, 2.5 becomes 2 (Visual Basic rounds halves to even),
    ''' and a value that cannot convert raises an exception at the assignment. The getter returns
    ''' the boxed Integer.
    ''' </summary>
    Private m_ProductTypeID As Integer
    Public Property ProductTypeID()
        Set(ByVal value)
            m_ProductTypeID = value
        End Set
        Get
            Return m_ProductTypeID
        End Get
    End Property

    Private m_ActiveStatus As Integer
    Public Property ActiveStatus() As Integer
        Get
            Return m_ActiveStatus
        End Get
        Set(ByVal value As Integer)
            m_ActiveStatus = value
        End Set
    End Property
    Private m_Rack As String
    Public Property Rack() As String
        Get
            Return m_Rack
        End Get
        Set(ByVal value As String)
            m_Rack = value
        End Set
    End Property
    Private m_BatchUnique As String
    Public Property BatchUnique() As String
        Get
            Return m_BatchUnique
        End Get
        Set(ByVal value As String)
            m_BatchUnique = value
        End Set
    End Property
    ''' <summary>
    ''' A full Date value; the class does not strip the time part, so any time portion passed in is
    ''' kept.
    ''' </summary>
    Private m_LastUpdateDate As Date
    Public Property LastUpdateDate() As Date
        Get
            Return m_LastUpdateDate
        End Get
        Set(ByVal value As Date)
            m_LastUpdateDate = value
        End Set
    End Property
    ''' <summary>
    ''' Also a full Date, and independent of LastUpdateDate; both read Date.MinValue until set.
    ''' </summary>
    Private m_LastUpdateTime As Date
    Public Property LastUpdateTime() As Date
        Get
            Return m_LastUpdateTime
        End Get
        Set(ByVal value As Date)
            m_LastUpdateTime = value
        End Set
    End Property
    Private m_MRP As Double
    Public Property MRP() As Double
        Get
            Return m_MRP
        End Get
        Set(ByVal value As Double)
            m_MRP = value
        End Set
    End Property
    ''' <summary>
    ''' Srate1 through Srate5 are five unrelated Doubles; no ordering between them is enforced, and
    ''' each defaults to 0.
    ''' </summary>
    Private m_Srate1 As Double
    Public Property Srate1() As Double
        Get
            Return m_Srate1
        End Get
        Set(ByVal value As Double)
            m_Srate1 = value
        End Set
    End Property
    Private m_Srate2 As Double
    Public Property Srate2() As Double
        Get
            Return m_Srate2
        End Get
        Set(ByVal value As Double)
            m_Srate2 = value
        End Set
    End Property
    Private m_Srate3 As Double
    Public Property Srate3() As Double
        Get
            Return m_Srate3
        End Get
        Set(ByVal value As Double)
            m_Srate3 = value
        End Set
    End Property
    Private m_Srate4 As Double
    Public Property Srate4() As Double
        Get
            Return m_Srate4
        End Get
        Set(ByVal value As Double)
            m_Srate4 = value
        End Set
    End Property
    Private m_Srate5 As Double
    Public Property Srate5() As Double
        Get
            Return m_Srate5
        End Get
        Set(ByVal value As Double)
            m_Srate5 = value
        End Set
    End Property
    ''' <summary>
    ''' A Double, so fractional quantities such as 0.5 are held exactly as assigned.
    ''' </summary>
    Private m_pieceQty As Double
    Public Property PieceQty() As Double
        Get
            Return m_pieceQty
        End Get
        Set(ByVal value As Double)
            m_pieceQty = value
        End Set
    End Property
    ''' <summary>
    ''' Text like the other codes, so leading zeros and non-digit characters are preserved.
    ''' </summary>
    Private m_PLUNo As String
    Public Property PLUNo() As String
        Get
            Return m_PLUNo
        End Get
        Set(ByVal value As String)
            m_PLUNo = value
        End Set
    End Property
End Class
